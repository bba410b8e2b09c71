' Shows a reporting manager a tree of fixed report nodes, a grid with the chosen report, and an
' export of that grid to a spreadsheet file that is then opened. Load checks export rights and
' builds the tree, and selecting a node calls wp_SetFilterQuery, which hands every known tag to
' wp_Query. wp_Query reads the selected node's Tag again and builds SQL into ws_Query. It fills a
' DataTable through clsDataStore.Access, patches some rows in memory and binds the table to
' grdReports. For reports that carry helper ID columns it then calls wp_SetControlEdition, which
' hides those columns and so must run after binding. Every report except the holiday list is
' limited to employees whose reporting manager is ObjectForm.gl_EmpID.
Option Explicit On

Imports System.IO
Public Class frmRMReport
    Implements IMaster

    ''' <summary>
    ''' SQL text of the report last built by wp_Query. wp_SetFilterQuery resets it to an empty
    ''' string on each tree selection, before wp_Query overwrites it, so a selection that matches no
    ''' report leaves it empty.
    ''' </summary>
    Dim ws_Query As String
    ''' <summary>
    ''' Reset to an empty string together with ws_Query on every tree selection; none of the report
    ''' cases below assign it.
    ''' </summary>
    Dim ws_Selection As String 'to store column name
    ''' <summary>
    ''' Filled by modLogin.gp_CheckModuleRights in wp_CheckRightsOnLoad, which reads it after the
    ''' call. Its value then enables or disables btnExportExcel. It keeps its default False when the
    ''' profile check is skipped, but in that case the button is not touched either.
    ''' </summary>
    Dim wb_Export As Boolean

#Region "Interface Implementation"
    ''' <summary>
    ''' The IMaster members are empty because this form only reads and displays data. wf_Isvalid has
    ''' no assignment, so it returns the Boolean default, False. The tree is built by wp_FillRMTree
    ''' from Load, and the grid is filled by wp_Query from the tree selection, not through these
    ''' members.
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

    ''' <summary>
    ''' When the form closes, this drops the reference that ObjectForm keeps to it. Any code that
    ''' tests ObjectForm.objfrmRMReport for Nothing then sees no open instance of this form.
    ''' </summary>
    Private Sub frmRMReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjectForm.objfrmRMReport = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Startup order matters. Rights are checked first so the export button state is set before the
    ''' user can act. The tree is then built, and its root is expanded so the report groups show
    ''' without a click. The cursor is reset after the Try block, so it returns to the arrow whether
    ''' or not a step failed.
    ''' </summary>
    Private Sub frmRMReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnLoad()
            wp_FillRMTree()
            ' Nodes(0) is the "Reporting Manager" root added first by wp_FillRMTree. wp_FillRMTree
            ' catches its own errors, so if it failed before adding the root, this index throws
            ' and the Catch below reports it.
            tvRMReports.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which clears the ObjectForm reference handled above.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Every selection change rebuilds and rebinds the grid. Group nodes (tags 0, 1000, 2000, 3000,
    ''' 4000, 5000, 7000) match no case in wp_SetFilterQuery, so selecting them clears ws_Query but
    ''' leaves the previous report in the grid.
    ''' </summary>
    Private Sub tvRMReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvRMReports.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the grid to a spreadsheet file, tells the user the path, and opens the file. It
    ''' differs from btnExportExcel_Click only in the extra guard against the root node. Both
    ''' handlers build the file name the same way, so a change to the naming should be made in both.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try

            ' The guard runs before the wait cursor is set, so leaving here needs no cursor reset.
            ' The root node has Tag 0. An empty grid gives nothing to export. With no node
            ' selected, SelectedNode is Nothing, and the resulting exception goes to the Catch
            ' below.
            If tvRMReports.SelectedNode.Tag = 0 Or grdReports.Rows.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            Dim ls_Date, ls_Name, ls_Query, ls_Time, ls_Folder As String
            ' Date and time are taken from the local clock in the current culture's short-date and
            ' long-time formats. "/" and ":" are then replaced with "_" because Windows does not
            ' allow them in file names. For example, a time shown as 14:05:09 becomes 14_05_09.
            ls_Date = Date.Now.ToShortDateString
            ls_Time = Date.Now.ToLongTimeString
            ls_Name = tvRMReports.SelectedNode.Text
            ls_Date = ls_Date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            'Create Folder
            ls_Folder = "C:\Temp\TimeTracker"
            ' CreateDirectory builds the whole folder path in one call, so the export works on a
            ' machine where the folder was never made.
            If Not Directory.Exists(ls_Folder) Then
                Directory.CreateDirectory(ls_Folder)
            End If
            ' The name is a fixed prefix, then the selected node's text, then date and time. For
            ' example, node "Leave Summary" gives prefix + "Leave Summary_<date>_<time>.xls". Two
            ' exports of the same report within one second get the same name.
            ls_Query = ls_Folder + "\TimeTracker" & ls_Name & "_" & ls_Date & "_" & ls_Time & ".xls"

            ' ExportExcel.Export receives the grid itself, not the DataTable, so it works from
            ' what the grid holds, including columns hidden by wp_SetControlEdition. The path ends
            ' in .xls, and that extension decides which program the shell opens in
            ' wp_OpenExcelDocument.
            ExportExcel.Export(grdReports, ls_Query)
            MsgBox("Data exported to Excel ! Filename: " + ls_Query, MsgBoxStyle.Information, "Export Report")
            ' Opening happens only after the message box is closed, because MsgBox blocks until
            ' the user confirms.
            wp_OpenExcelDocument(ls_Query)
            ls_Date = Nothing
            ls_Time = Nothing
            ls_Query = Nothing

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor is reset here as well because an exception skips the reset at the end of
            ' the Try block.
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the given file with whatever program the shell associates with its extension,
    ''' maximized. Errors such as a missing association are shown in a message box and not passed to
    ''' the caller, so export handlers still finish normally.
    ''' </summary>
    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try

            Dim Proc As New Process
            Dim StartInfo As New ProcessStartInfo
            StartInfo.FileName = File
            ' UseShellExecute True is needed to start a document rather than an executable. It
            ' lets the shell pick the program by extension, and WindowStyle only takes effect
            ' through the shell.
            StartInfo.UseShellExecute = True
            StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            Proc.StartInfo = StartInfo
            Proc.Start()
            ' Dispose releases only this Process object's handle. The started program keeps
            ' running on its own.
            Proc.Dispose()
            StartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same export as btnExport_Click, but without the root-node check. This is the button that
    ''' wp_CheckRightsOnLoad enables or disables from the module rights.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' An empty grid exits before the cursor change, so no reset is needed on this path.
            If grdReports.Rows.Count = 0 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Dim ls_Date, ls_Name, ls_Query, ls_Time, ls_Folder As String
            ls_Date = Date.Now.ToShortDateString
            ls_Time = Date.Now.ToLongTimeString
            ' SelectedNode is read without a check. If no node is selected, the exception is
            ' caught below, and the Catch resets the cursor that was already set to wait.
            ls_Name = tvRMReports.SelectedNode.Text
            ls_Date = ls_Date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            'Create Folder
            ls_Folder = "C:\Temp\TimeTracker"
            If Not Directory.Exists(ls_Folder) Then
                Directory.CreateDirectory(ls_Folder)
            End If
            ls_Query = ls_Folder + "\TimeTracker" & ls_Name & "_" & ls_Date & "_" & ls_Time & ".xls"

            ExportExcel.Export(grdReports, ls_Query)
            MsgBox("Data exported to Excel ! Filename: " + ls_Query, MsgBoxStyle.Information, "Export Report")
            wp_OpenExcelDocument(ls_Query)
            ls_Date = Nothing
            ls_Time = Nothing
            ls_Query = Nothing

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole report tree once, at Load. Each node's Tag is the only link to the reports.
    ''' Leaf tags 1–12, 21, 22, 31, 41, 51 and 52 must match the Case values in wp_SetFilterQuery,
    ''' wp_Query and wp_SetControlEdition. Group nodes use 0 and thousands values that no Case
    ''' handles. Calling it twice would add a second root, because nothing clears tvRMReports first.
    ''' </summary>
    Private Sub wp_FillRMTree()
        Try
            Dim ts_Main As New TreeNode
            Dim ts_Leave As TreeNode, ts_Holiday As TreeNode
            Dim ts_Master As TreeNode
            Dim ts_Employee As TreeNode
            Dim ts_Expense As TreeNode
            Dim ts_ExpenseSummary As TreeNode, ts_ExpenseDetails As TreeNode
            Dim ts_Timesheet As TreeNode, ts_LastSubmittedTS As TreeNode, ts_ProjectSummary As TreeNode, ts_TaskSummary As TreeNode
            Dim ts_TimeInOut As TreeNode, ts_TimeTMCM As TreeNode, ts_TimeTMLM As TreeNode, ts_TimeTMAll As TreeNode
            Dim ts_EmployeeCosting As TreeNode, ts_PMCCM As TreeNode, ts_PMCLM As TreeNode, ts_PMCAll As TreeNode
            Dim ts_ForgotTimesheet As TreeNode

            Dim ts_Details As TreeNode, ts_Summary As TreeNode
            Dim ts_HolidayList As TreeNode
            Dim ts_TimesheetSummary As TreeNode, ts_TimesheetDetails As TreeNode

            ''''Main'''''''''''''''
            ts_Main = tvRMReports.Nodes.Add("Main")
            ' Nodes.Add with a single string creates a node whose text is that string. This line
            ' replaces that text with the label the user sees, so the string passed to Add is
            ' never shown.
            ts_Main.Text = "Reporting Manager"
            ' Tag 0 marks the root. btnExport_Click refuses to export when it is selected.
            ts_Main.Tag = 0
            '''' Timesheet '''''''''''''''
            ts_Timesheet = ts_Main.Nodes.Add("PMTimesheet")
            ts_Timesheet.Text = "Timesheet"
            ' Thousands values mark grouping nodes, so selecting one runs no report.
            ts_Timesheet.Tag = 1000
            '''''''''''''''''/Time In-Out/''''''''''''''''''
            ts_TimeInOut = ts_Timesheet.Nodes.Add("Timesheet")
            ts_TimeInOut.Text = "Time In-Out"
            ts_TimeInOut.Tag = 1001
            ''''''''''''''/CurrentMonth/''''''''''''''''''''
            ts_TimeTMCM = ts_TimeInOut.Nodes.Add("CurrentMonth")
            ts_TimeTMCM.Text = "Current Month"
            ' Leaf tags are report numbers, not positions in the tree. Time In-Out Current, Last
            ' and All use 1, 2 and 3, and the costing leaves further down use 10, 11 and 12.
            ts_TimeTMCM.Tag = 1
            ''''''''''''''/LastMonth/''''''''''''''''''''
            ts_TimeTMLM = ts_TimeInOut.Nodes.Add("LastMonth")
            ts_TimeTMLM.Text = "Last Month"
            ts_TimeTMLM.Tag = 2
            ''''''''''''''/All Months/''''''''''''''''''''
            ts_TimeTMAll = ts_TimeInOut.Nodes.Add("All")
            ts_TimeTMAll.Text = "All"
            ts_TimeTMAll.Tag = 3

            ''''Timesheet Summary 
            ts_TimesheetSummary = ts_Timesheet.Nodes.Add("TimesheetSummary")
            ts_TimesheetSummary.Text = "Timesheet Summary"
            ' Display order and tag order differ. Timesheet Summary (9) is added before Details
            ' (4), Last Submitted (8), Project (5) and Task (6). Reordering these calls changes
            ' only what the user sees, not which report runs.
            ts_TimesheetSummary.Tag = 9

            ''''TimesheetDetail
            ts_TimesheetDetails = ts_Timesheet.Nodes.Add("TimesheetDetails")
            ts_TimesheetDetails.Text = "Timesheet Details"
            ts_TimesheetDetails.Tag = 4

            ''''Last submitted timesheet
            ts_LastSubmittedTS = ts_Timesheet.Nodes.Add("LastSubmittedTimesheet")
            ts_LastSubmittedTS.Text = "Last Submitted Timesheet"
            ts_LastSubmittedTS.Tag = 8

            ''''Project Summary
            ts_ProjectSummary = ts_Timesheet.Nodes.Add("ProjectSummary")
            ts_ProjectSummary.Text = "Project Summary"
            ts_ProjectSummary.Tag = 5

            ''''Task Summary
            ts_TaskSummary = ts_Timesheet.Nodes.Add("TaskSummary")
            ts_TaskSummary.Text = "Task Summary"
            ts_TaskSummary.Tag = 6


            '''''''''''/Employee Costing/'''''''''''''''''
            ts_EmployeeCosting = ts_Timesheet.Nodes.Add("EmployeeCosting")
            ts_EmployeeCosting.Text = "Employee Costing"
            ' Employee Costing is a group under Timesheet with its own month split. Its leaves
            ' 10–12 run costing versions of the Time In-Out queries.
            ts_EmployeeCosting.Tag = 7000

            ''''''''''''''/CurrentMonth/''''''''''''''''''''
            ts_PMCCM = ts_EmployeeCosting.Nodes.Add("ECCurrentMonth")
            ts_PMCCM.Text = "Current Month"
            ts_PMCCM.Tag = 10
            ''''''''''''''/LastMonth/''''''''''''''''''''
            ts_PMCLM = ts_EmployeeCosting.Nodes.Add("ECLastMonth")
            ts_PMCLM.Text = "Last Month"
            ts_PMCLM.Tag = 11
            ''''''''''''''/All Months/''''''''''''''''''''
            ts_PMCAll = ts_EmployeeCosting.Nodes.Add("ECAllMonth")
            ts_PMCAll.Text = "All"
            ts_PMCAll.Tag = 12
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''/ForgotTimesheet/'''''''''''''
            ts_ForgotTimesheet = ts_Timesheet.Nodes.Add("ForgotTimesheet")
            ts_ForgotTimesheet.Text = "Forgot Timesheet"
            ' Forgot Timesheet is added after the costing group, so it appears last under
            ' Timesheet even though its tag is 7.
            ts_ForgotTimesheet.Tag = 7
            ''''''''''''''''/Leave/''''''''''''''''''''''''
            ts_Leave = ts_Main.Nodes.Add("Leave")
            ts_Leave.Text = "Leave"
            ' Leave, Holiday, Master and Expense are direct children of the root. Their leaf tags
            ' use the group's first digit, for example 21/22 under 2000 and 51/52 under 5000.
            ts_Leave.Tag = 2000
            ''''''''''''''/LeaveDetails/''''''''''''''
            ts_Details = ts_Leave.Nodes.Add("LeaveDetails")
            ts_Details.Text = "Details"
            ts_Details.Tag = 21
            ''''''''''''''/LeaveSummary/''''''''''''''
            ts_Summary = ts_Leave.Nodes.Add("LeaveSummary")
            ts_Summary.Text = "Summary"
            ts_Summary.Tag = 22
            ''''''''''''''/Holiday/''''''''''''''''''''''
            ts_Holiday = ts_Main.Nodes.Add("Holiday")
            ts_Holiday.Text = "Holiday"
            ts_Holiday.Tag = 3000
            ''''''''''''''/HolidayList/''''''''''''''
            ts_HolidayList = ts_Holiday.Nodes.Add("HolidayList")
            ts_HolidayList.Text = "List"
            ts_HolidayList.Tag = 31
            '''''''''''''/Master/'''''''''''''''' 
            ts_Master = ts_Main.Nodes.Add("Master")
            ts_Master.Text = "Master"
            ts_Master.Tag = 4000
            '''''''''''''/Employee/'''''''''''''
            ts_Employee = ts_Master.Nodes.Add("Employee")
            ts_Employee.Text = "Employee"
            ts_Employee.Tag = 41
            '''''''''''''/Expense/'''''''''''''
            ts_Expense = ts_Main.Nodes.Add("Expense")
            ts_Expense.Text = "Expense"
            ts_Expense.Tag = 5000
            '''''''''''''/Summary/'''''''''''''
            ts_ExpenseSummary = ts_Expense.Nodes.Add("ExpenseSummary")
            ts_ExpenseSummary.Text = "Summary"
            ts_ExpenseSummary.Tag = 51
            '''''''''''''/Details/'''''''''''''
            ts_ExpenseDetails = ts_Expense.Nodes.Add("ExpenseDetail")
            ts_ExpenseDetails.Text = "Details"
            ts_ExpenseDetails.Tag = 52
        Catch ex As Exception
            ' A failure here leaves a partly built tree. Load then goes on to expand Nodes(0),
            ' which exists only if the root was added before the error.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the stored query, then calls wp_Query for every recognised leaf tag. All recognised
    ''' cases run the same call, because wp_Query does its own dispatch on the tag. Any other tag
    ''' only clears the state.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Dim ts_Tag As String
        Try
            ' Clearing first means a group-node selection leaves ws_Query empty rather than
            ' holding the SQL of the last report.
            ws_Query = ""
            ws_Selection = ""
            ' Tag is an Object holding an Integer. Assigning it to a String gives text such as
            ' "21". The Select Case below then compares that text with numeric Case values through
            ' VB's implicit conversion.
            ts_Tag = tvRMReports.SelectedNode.Tag
            ' A tag added to the tree must also be listed here, or wp_Query is never called for
            ' it.
            Select Case ts_Tag

                Case 1 ''Timesheet -CurrentMonth
                    wp_Query()
                Case 2 ''Timesheet -LastMonth
                    wp_Query()
                Case 3 ''Timesheet -All
                    wp_Query()
                Case 4 ''Timesheet-TimesheetDetail
                    wp_Query()
                Case 5 ''Project Summary
                    wp_Query()
                Case 6 ''Task Summary
                    wp_Query()
                Case 7 ''Forgot Timesheet
                    wp_Query()
                Case 8 ''Last submitted timesheet
                    wp_Query()
                Case 9 ''Timesheet summary
                    wp_Query()
                Case 10 ''Timesheet-EmployeeCosting-CurrentMonth
                    wp_Query()
                Case 11 ''Timesheet-EmployeeCosting-LastMonth
                    wp_Query()
                Case 12 ''Timesheet-EmployeeCosting-All
                    wp_Query()
                Case 21 ''Leave-Details
                    wp_Query()
                Case 22 ''Leave-Summary
                    wp_Query()
                Case 31 ''Holiday-List
                    wp_Query()
                Case 41 ''Master-Employee
                    wp_Query()
                Case 51 ''Expense-ExpenseSummary
                    wp_Query()
                Case 52 ''Expense-ExpenseDetails
                    wp_Query()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report for the selected tag. It sets the caption in lblText, builds the SQL into
    ''' ws_Query and binds the result to grdReports. Time In-Out, Timesheet Details and costing
    ''' reports (1–4, 10–12) are loaded into ldt_RMReport and then get a Remarks column filled row
    ''' by row. The Remarks logic runs three passes in a fixed order: holiday name, then leave name,
    ''' then requested-leave name. Leave Details and Leave Summary compute day counts in memory. The
    ''' other reports bind the query result directly.
    ''' </summary>
    Private Sub wp_Query()
        Dim lo_Condition As ClsConditionBuilder
        Dim ls_Query As String
        Dim ldr As DataRow
        Dim ldt_RMReport As New DataTable
        Dim ldt_Employee As New DataTable
        Dim ldr_Row As DataRow
        lo_Condition = New ClsConditionBuilder
        Dim ldt_Temp As New DataTable

        'leave row
        Dim ld_Days, ld_HalfDay As Double
        Dim ls_LeaveType As String
        Dim ll_LTypeID As Long

        'holiday list row
        Dim ls_Holiday As String

        Dim ts_Tag As String

        Dim ls_EmpReqLeaveType As String
        Dim ls_Month As String

        Try
            ' The tag is read again here rather than passed in, so this method depends on the tree
            ' selection being unchanged since wp_SetFilterQuery ran.
            ts_Tag = tvRMReports.SelectedNode.Tag

            Select Case ts_Tag

                ' The inner query groups TimesheetDetail rows per date and employee, together with
                ' task flag and leave/holiday IDs. It takes the earliest from time, the latest to
                ' time and the summed hours, and HAVING keeps only groups whose task counts toward
                ' work hours. The outer query keeps the current month and year of the database
                ' date and the manager's reports. It also adds an empty Remarks column and the
                ' helper IDs that the passes below read.
                Case 1 'Timesheet-CurrentMonth
                    lblText.Text = "Timesheet - Current Month"

                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                            "empName AS [Employee]," & _
                            ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                            ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                            "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                            " FROM (" & _
                            " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                            " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                            " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                            " FROM ((TimesheetDetail " & _
                            " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                            " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                            " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                            " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                            " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID" & _
                            " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ") A " & _
                            " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate() & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate() & ") AND empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    ' This FillStatement overload fills the supplied table instead of returning
                    ' one. The Remarks column starts as the empty string from the SQL, which the
                    ' "" tests below depend on.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    ' Pass one writes the holiday name only where Remarks is still empty. Because
                    ' it runs first, every row is empty at this point. The leave pass that follows
                    ' overwrites Remarks without a check, so a leave on a holiday shows the leave
                    ' name.
                    For Each ldr_Row In ldt_RMReport.Rows

                        'Holiday
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ' IIf evaluates every argument before choosing one, so GetSingleValue
                            ' runs this query twice per row with an hllID: once for the DBNull
                            ' test and once for the value. A DBNull result becomes "" and leaves
                            ' Remarks unchanged.
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then
                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If
                    Next

                    ' Pass two gives a recorded leave priority. It assigns Remarks whenever a
                    ' leave name is found, replacing any holiday name written above.
                    For Each ldr_Row In ldt_RMReport.Rows
                        'Leave
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                ' A half-day leave is marked by appending "(h)". For example, a
                                ' half-day leave named "Sick" shows "Sick(h)", and a full day
                                ' shows "Sick". A DBNull lvType_syscID would make this comparison
                                ' throw, and the Catch at the end of the method would then stop
                                ' the report before binding.
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If
                    Next

                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        ' Pass three covers days that have only a leave request. It runs last and
                        ' writes only into rows still empty after the holiday and leave passes.
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ' The request's leave type ID is looked up first. A DBNull result
                            ' becomes 0, which then searches for leave type 0.
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            ' The second lookup adds an equality condition on tmDate to the base
                            ' query through ClsConditionBuilder, using the row's Date value. The
                            ' leave name is therefore taken from a timesheet on that same date.
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            ' Only a still-empty Remarks is filled. For example, a row with both a
                            ' holiday and a request keeps the holiday name.
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next

                    ' The table is bound before wp_SetControlEdition is called, because the grid's
                    ' band columns exist only after binding and that method looks them up by name.
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                ' Same as tag 1, but for the previous month. The database date is shifted by -1
                ' month, and both month and year come from that shifted date. For example, with a
                ' current month of 1, this selects month 12 of the previous year.
                Case 2 'Timesheet-LastMonth
                    lblText.Text = "Timesheet - Last Month"

                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                            "empName AS [Employee]," & _
                            ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                            ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                            "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                            " FROM (" & _
                            " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                            " MAX(tmdToTime) AS TT, SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                            " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                            " FROM ((TimesheetDetail " & _
                            " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                            " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                            " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                            " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                            " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                            " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ") A " & _
                            " WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate())) & _
                            " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate()) & ")" & _
                            " AND empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    ' The three Remarks passes below repeat tag 1's logic and order exactly. A
                    ' change to one of these blocks has to be made in each of the tags 1–4 and
                    ' 10–12.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then

                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If
                    Next
                    'Leave
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If
                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                ' Same as tag 1 with no month or year condition, so every date of the manager's
                ' reports is listed.
                Case 3 'Timesheet-All
                    lblText.Text = "Timesheet - All Months"

                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                            "empName AS [Employee]," & _
                            ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                            ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                            "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                            " FROM (" & _
                            " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                            " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                            " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                            " FROM ((TimesheetDetail " & _
                            " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                            " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                            " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                            " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                            " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                            " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ")" & _
                            " A WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then

                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If

                    Next

                    'Leave
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If

                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                Case 4 'Timesheet-TimesheetDetails
                    lblText.Text = "Timesheet Details"
                    ' One row per timesheet detail line. Employee is joined twice: Emp1 is the
                    ' worker and Emp2 is the worker's reporting manager, shown as a column. Status
                    ' comes from SysChild by the timesheet status ID, and the reason from
                    ' SubmitTimesheet. Because Timesheet is the left side, a timesheet with no
                    ' detail lines still appears, with empty detail columns.
                    ws_Query = " SELECT Timesheet.tmDate AS [Date],Emp1.empName AS [Employee], " & _
" Project.PMName AS [Project], Work.WMName AS [Work], Task.tsName AS [Task],Subtask.stsName AS [Sub Task]," & _
                                        ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [From Time]," & _
                                        ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [To Time]," & _
" tmdNoOfHours AS [No of Hrs Worked], sysChild.syscName AS [Status], SubmitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID " & _
" FROM ((((((((Timesheet LEFT JOIN TimesheetDetail ON TimesheetDetail.tmID=Timesheet.tmID)" & _
" LEFT JOIN Project ON TimesheetDetail.pmID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
" LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID)" & _
" LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
" LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID) " & _
" LEFT JOIN SysChild ON Timesheet.tmStatus_syscID = sysChild.syscID) " & _
" LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID " & _
" WHERE Emp1.empReportingMngr_empID = " & ObjectForm.gl_EmpID


                    ' The helper columns lvID, lvType_syscID, rlID and hllID in the SELECT above
                    ' are what the Remarks passes below read. wp_SetControlEdition then hides
                    ' them.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then

                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If

                    Next

                    'Leave
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If

                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                ' Hours per date, employee and project. The GROUP BY also lists empCostPerHr and
                ' tsIncludeInWrkHrs, which are not selected, so one project on one date can
                ' produce several rows when those values differ. The manager filter is in HAVING
                ' because empReportingMngr_empID is a grouped column.
                Case 5 ' Timesheet - Project Summary
                    lblText.Text = "Timesheet - Project Summary"
                    ws_Query = "SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name]," & _
                                " Project.PMName AS [Project], Sum(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked]" & _
                                " FROM (((TimesheetDetail " & _
                                " LEFT JOIN TimeSheet ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                                " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                " GROUP BY Timesheet.tmDate, Employee.empName," & _
                                " Project.PMName,empReportingMngr_empID,Employee.empCostPerHr,Task.tsIncludeInWrkHrs" & _
                                " HAVING empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' Same shape as the project summary, but grouped by task name. The result is bound
                ' directly, with no helper columns and no call to wp_SetControlEdition.
                Case 6 ' Timesheet - Task Summary
                    lblText.Text = "Timesheet - Task Summary"
                    ws_Query = "SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name]," & _
                               " Task.tsName AS [Task]," & _
                               " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked]" & _
                               " FROM ((TimesheetDetail " & _
                               " LEFT JOIN TimeSheet ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                               " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                               " GROUP BY Timesheet.tmDate, Employee.empName," & _
                               " Task.tsName,empReportingMngr_empID,Employee.empCostPerHr,Task.tsIncludeInWrkHrs" & _
                               " HAVING empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' Lists forgot-timesheet requests of the manager's reports with their status text.
                ' The two LEFT JOINs are nested in parentheses, in the style the other queries use
                ' for multi-join FROM clauses.
                Case 7 ' Timesheet - Forgot Timesheet 
                    lblText.Text = "Timesheet - Forgot Timesheet"
                    ws_Query = "SELECT ftrDate AS [Request Date],ftrTimesheetDate AS [Date]," & _
                                " Employee.empName AS [Employee Name],ftrReason AS [Reason],syscName AS [Status] " & _
                                " FROM (ForgotTimesheetRequest " & _
                                "  LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = sysChild.syscID)" & _
                                " LEFT JOIN Employee ON Employee.empID = ForgotTimesheetRequest.empID " & _
                                " WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 8 '' Last Submitted TimeSheet
                    lblText.Text = "Timesheet - Last submitted Timesheet"
                    ' The reference date comes from ObjectForm.gdt_SQLDate and is formatted as
                    ' yyyy-MM-dd, so it can be embedded as a quoted literal in the date-difference
                    ' expression.
                    ls_Month = Format(ObjectForm.gdt_SQLDate, "yyyy-MM-dd")

                    ' For each employee name, this takes the latest submitted period end.
                    ' ClsFieldParser.datediffformat builds the day count between that date and the
                    ' reference date. Grouping is by name only, so two reports with the same name
                    ' are merged into one row.
                    ws_Query = "SELECT Employee.empName AS [Employee],MAX(stmToDate) AS [Last Submitted]," & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "MAX(stmToDate)", "'" & ls_Month & "'") & _
                                " AS [Pending for (no of days)]" & _
                                " FROM SubmitTimesheet LEFT JOIN Employee ON Employee.empID = SubmitTimesheet.empID " & _
                                " WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID & _
                                " GROUP BY empName "
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' One row per timesheet header, ordered by date. Holiday and leave names come
                ' straight from joins here, so this report needs none of the Remarks passes.
                Case 9 'Timesheet - Timesheet Summary
                    lblText.Text = "Timesheet Summary"
                    ws_Query = "SELECT tmDate AS [Date],Emp1.empName AS [Employee], " & _
                                "tmNoOfHours AS [Total Hours Worked],tmOTHours AS [OT Hours], HolidayList.hllName AS [Holiday]," & _
                                " Leave.lvName AS [Leave], " & _
                                " submitTimesheet.stmStatusReason AS [Status Reason]," & _
                                " Emp2.empName AS [Reporting Manager],tmNotes AS [Notes],sysChild.syscName AS [Status]" & _
                                " FROM (((((Timesheet" & _
                                " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                                " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID)" & _
                                " LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID)" & _
                                " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)" & _
                                " LEFT JOIN sysChild ON Timesheet.tmStatus_syscID = sysChild.syscID)" & _
                                " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID" & _
                                " WHERE emp1.empreportingMngr_empID = " & ObjectForm.gl_EmpID & _
                                " ORDER BY tmDate"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' Same grouping as tag 1, with cost columns added. Cost is the summed hours times
                ' empCostPerHr, OT Cost is tmOtHours times empOTCostPerHr, and Total Cost is their
                ' sum. For example, 8 hours at 10 plus 2 OT hours at 15 gives 80 + 30 = 110. The
                ' rates and OT hours are grouped on so they can be used beside SUM.
                Case 10 ''Timesheet-EmployeeCosting-CurrentMonth
                    lblText.Text = "Employee Costing - Current Month"

                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                           "empName AS [Employee]," & _
                           ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                           ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                           "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                           " FROM (" & _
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
                           " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ") A " & _
                           " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate() & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate() & ") AND empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    ' The cost columns need no patching. Only Remarks is filled by the three
                    ' passes that follow, in the same order as tag 1.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then
                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If
                    Next

                    For Each ldr_Row In ldt_RMReport.Rows
                        'Leave
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If
                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next

                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()

                ' Costing for the previous month. The -1 month shift of the database date is the
                ' same as tag 2, so a January date selects December of the previous year.
                Case 11 ''Timesheet-EmployeeCosting-LastMonth
                    lblText.Text = "Employee Costing - Last Month"


                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                            "empName AS [Employee]," & _
                            ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                            ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                            "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                            " FROM (" & _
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
                            " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ") A " & _
                            " WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate())) & _
                            " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate()) & ")" & _
                            " AND empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then

                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If
                    Next
                    'Leave
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If
                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                ' Costing with no month condition, covering every date for the manager's reports.
                Case 12 ''Timesheet-EmployeeCosting-All
                    lblText.Text = "Employee Costing - All Month"
                    ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                           "empName AS [Employee]," & _
                           ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time In]," & _
                           ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & "" & " AS [Time Out]," & _
                           "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                           " FROM (" & _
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
                           " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & ") A " & _
                           " WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""
                    clsDataStore.Access.FillStatement(ws_Query, ldt_RMReport)

                    'Holiday
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ls_Query = "SELECT hllName FROM HolidayList WHERE hllID = " & ldr_Row("hllID")
                            ls_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" Then

                                If ldr_Row("Remarks") = "" Then
                                    ldr_Row("Remarks") = ls_Holiday
                                End If
                            End If
                        End If
                    Next
                    'Leave
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & ldr_Row("lvID")
                            ls_LeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_LeaveType <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_LeaveType & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_LeaveType
                                End If
                            End If
                        End If
                    Next
                    ''Leave Requested
                    For Each ldr_Row In ldt_RMReport.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & ldr_Row("rlID")
                            ll_LTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                            lo_Condition = New ClsConditionBuilder
                            ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                                    " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                                    " WHERE rlType_usrcID = " & ll_LTypeID & ""
                            lo_Condition.BaseQuery = ls_Query
                            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lo_Condition.GetQuery
                            ls_EmpReqLeaveType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_EmpReqLeaveType
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_RMReport
                    wp_SetControlEdition()
                Case 21 'Leave-Details
                    lblText.Text = "Leave Details"
                    ' The first half lists timesheets with a recorded leave (lvID not 0) and the
                    ' second half lists timesheets with a leave request (rlID not 0). UNION ALL
                    ' keeps duplicates, so a timesheet with both IDs appears twice. Each row
                    ' starts with '1' as text in No of Days, and half days are changed below. In
                    ' the first half, Status comes through the request join, so it is empty when
                    ' there is no request.
                    ws_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                                "Employee.empName AS [Employee Name], Leave.lvName AS [Leave], '1' AS [No of Days], sysChild.syscName AS [Status],lvType_syscID " & _
                                " FROM (((Timesheet  " & _
                                " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)  " & _
                                " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
                                " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID)  " & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                                " WHERE Timesheet.lvID <> 0 AND Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & _
                                " UNION ALL " & _
                                "SELECT Timesheet.tmDate AS [Date]," & _
                                "Employee.empName AS [Employee Name], Leave.lvName AS [Leave],'1' AS [No of Days], SysChild.syscName AS [Status],lvType_syscID" & _
                                " FROM (((Timesheet" & _
                                " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
                                " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID)" & _
                                " LEFT JOIN syschild ON RequestLeave.rlStatus_syscID = Syschild.syscID)" & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID" & _
                                " WHERE Timesheet.rlID <> 0 AND Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & ""

                    clsDataStore.Access.FillStatement(ws_Query, ldt_Temp)

                    ' Half-day rows get "0.5". A DBNull type, such as a request-only row whose
                    ' timesheet has no leave type, keeps "1". Both values are strings because the
                    ' SQL literal '1' makes the column text.
                    For Each ldr In ldt_Temp.Rows
                        If Not IsDBNull(ldr("lvType_syscID")) Then
                            If ldr("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                ldr("No of Days") = "0.5"
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Temp
                    wp_SetControlEdition()
                Case 22 'Leave-Summary
                    lblText.Text = "Leave Summary"
                    ' One row per employee and leave type entitlement. The 0.01 literals only
                    ' create numeric Leave Taken and Outstanding columns. They are replaced for
                    ' every row in the loop below. lvID and empID are selected for that loop and
                    ' are later hidden.
                    ws_Query = " SELECT Employee.empLeaveEffectiveDate AS [Effective Date]," & _
                                "Employee.empName AS [Employee],Leave.lvName AS [Leave], EmployeeLeave.lvID," & _
                                "EmployeeLeave.elvDays AS [Total Leave],0.01 AS [Leave Taken], " & _
                                " 0.01 AS [Outstanding],Employee.empID" & _
                                " FROM (EmployeeLeave " & _
                                " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID)" & _
                                " LEFT JOIN Employee ON EmployeeLeave.empID = Employee.empID" & _
                                " WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID & _
                                " ORDER BY empName"

                    clsDataStore.Access.FillStatement(ws_Query, ldt_Employee)
                    For Each ldr In ldt_Employee.Rows
                        ' Days taken are counted from three sources, each by employee and leave
                        ' type. This first count is the timesheets linked to a request of that
                        ' type, whatever their status.
                        ls_Query = "SELECT COUNT(Timesheet.rlID)" & _
                                " FROM Timesheet " & _
                                " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
                                " WHERE rlType_usrcID = " & ldr("lvID") & "" & _
                                " AND Timesheet.empID = " & ldr("empID") & ""
                        ld_Days = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                        ' Second count: full-day recorded leaves of this type. Rows marked
                        ' half-day are excluded here and counted separately below, so no row is
                        ' counted twice by these two queries.
                        ls_Query = "SELECT COUNT(lvID) FROM Timesheet" & _
                                " WHERE empID = " & ldr("empID") & _
                                "" & " AND lvID = " & ldr("lvID") & _
                                " AND lvType_syscID <> " & modLogin.eSysChild.HalfDay
                        ld_Days += IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                        ls_Query = "SELECT COUNT(lvID) FROM Timesheet" & _
                                " WHERE empID = " & ldr("empID") & "" & _
                                " AND lvID = " & ldr("lvID") & _
                                " AND lvType_syscID = " & modLogin.eSysChild.HalfDay
                        ld_HalfDay = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))
                        ' Half-day rows count as 0.5 each. For example, 2 request rows, 3 full-day
                        ' rows and 3 half-day rows give 2 + 3 + 1.5 = 6.5 days taken. With Total
                        ' Leave 10, Outstanding is 3.5. The rounding to 2 decimals only matters
                        ' for display, since n/2 has at most one decimal.
                        ld_HalfDay = Math.Round(ld_HalfDay / 2, 2)
                        ld_Days += ld_HalfDay
                        ldr("Leave Taken") = ld_Days
                        ' Outstanding can go below zero when more days are taken than granted.
                        ' Nothing limits it.
                        ldr("Outstanding") = ldr("Total Leave") - ld_Days
                    Next
                    grdReports.DataSource = ldt_Employee

                    wp_SetControlEdition()
                ' The only report without a manager filter. It lists every holiday list and its
                ' dates, ordered by date.
                Case 31 'Holiday-List
                    lblText.Text = "Holiday List"
                    ws_Query = "SELECT Holiday.hlName AS [Holiday List Name],HolidayList.hllDate AS [Date]," & _
                                " HolidayList.hllName AS [Name],Holiday.hlDescription AS [Description]" & _
                                " FROM Holiday LEFT JOIN HolidayList ON Holiday.hlID = HolidayList.hlID" & _
                                " ORDER BY hllDate"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' Shows contact columns of the manager's direct reports only, sorted by name.
                Case 41 'Master-Employee
                    lblText.Text = "Master - Employee"
                    ws_Query = "SELECT empName AS [Name],empAddress AS [Address],empMobileNo AS [Mobile No], empEmail AS [Email ID]" & _
                                " FROM Employee WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID & _
                                " ORDER BY empName"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' One row per expense header of the manager's reports, with project, work, task
                ' and subtask names and the status text. Work is bracketed in the SQL here as in
                ' the other queries that name it.
                Case 51 ''Expense-Expense Summary
                    lblText.Text = "Expense Summary"
                    ws_Query = "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project]," & _
                               " Work.WMName AS [Work],Task.tsName AS [Task],Subtask.stsName AS [Subtask]," & _
                               " syscName AS [Status], expTotalAmount AS [Total Amount],expDescription AS [Notes] " & _
                               " FROM (((((Expense " & _
                               " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                               " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                               " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                               " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                               " LEFT JOIN Subtask ON Expense.stsID = subtask.stsID)" & _
                               " LEFT JOIN sysChild ON Expense.expStatus_syscID = sysChild.syscID " & _
                               " WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' One row per expense detail line. The header's Notes repeat on each line, and the
                ' expense type name comes from usrChild. A header with no detail lines still
                ' appears once, with empty detail columns.
                Case 52 ''Expense-Expense details
                    lblText.Text = "Expense Details"
                    ws_Query = "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project]," & _
                                " Work.WMName AS [Work],Task.tsName AS [Task],Subtask.stsName AS [Sub Task]," & _
                                " usrcName AS [Expense Type],exdAmount AS [Amount]," & _
                                " exdDescription AS [Description],expDescription AS [Notes] FROM ((((((Expense " & _
                                " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID)" & _
                                " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID)" & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID" & _
                                " WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Profile -1 skips the rights check, so the export button keeps its designer state. Otherwise
    ''' module rights for code 50 are read into wb_Export, and that value enables or disables
    ''' btnExportExcel. btnExport is not changed here.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then
                ' Rights of Rights
                ' ----------------
                modLogin.gp_CheckModuleRights(50, wb_Export)
                ' The ElseIf repeats the opposite test, so together the two branches cover both
                ' values of wb_Export.
                If Not wb_Export Then
                    btnExportExcel.Enabled = False
                ElseIf wb_Export Then
                    btnExportExcel.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hides helper columns that wp_Query selects only for the Remarks passes or the day-count
    ''' loops. Each case names only the columns its query returns, because looking up a missing
    ''' column name throws. It is called only after the grid is bound, and only from the tags listed
    ''' here.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Dim ts_Tag As String
        Try
            ts_Tag = tvRMReports.SelectedNode.Tag

            ' Band 0 is the grid's top-level band, which holds the columns of the bound DataTable.
            Select Case ts_Tag
                Case 1 'Timesheet-CurrentMonth
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 2 'Timesheet-LastMonth
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 3 'Timesheet-All
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 4 'Timesheet-TimesheetDetails
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 10 ''Timesheet-EmployeeCosting-CurrentMonth

                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 11 ''Timesheet-EmployeeCosting-LastMonth

                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 12 ''Timesheet-EmployeeCosting-All
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                ' Leave Details returns only lvType_syscID among the helpers. Leave Summary
                ' returns lvID and empID, which its day-count queries used, so each case hides a
                ' different set.
                Case 21 ''Leave Details
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 22 ''Leave Summary
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("empID").Hidden = True
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
