' Shows a project-manager report tree, runs a report query for the chosen node, and exports the
' report grid to an .xls file. Load checks rights first, then builds a fixed tree in which each
' node's Tag is a numeric id. Selecting a node resets the shared ws_Query and ws_Selection fields
' and calls wp_Query only for leaf ids. Either export button writes grdReports to a time-stamped
' file under C:\Temp\TimeTracker and opens it with the program Windows associates with .xls. The
' class also implements IMaster with empty members.
Imports System.IO

Partial Public Class frmPMReport
    Inherits System.Windows.Forms.Form
    Implements IMaster

    '<<<<<<<<<<<<<<<<<<<<======Page Object Variable========>>>>>>>>>>>>>>>>>>>>>>>>>

#Region "Page Events"
    ''' <summary>
    ''' Clearing objfrmPMReport drops the form-level reference to this instance once the window has
    ''' closed.
    ''' </summary>
    Private Sub frmPMReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            'Reset object on form closed
            objfrmPMReport = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The order matters: rights are checked before the tree is built, and Nodes(0) can only be
    ''' expanded after wp_FillPMTree has added the root. Any exception is shown as a message and the
    ''' load carries on.
    ''' </summary>
    Private Sub frmPMReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnLoad()
            'Fill Treeview
            wp_FillPMTree()
            'Expand top node
            Me.tvMyReports.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The cursor is reset outside the Try, so it returns to the arrow whether or not an error
        ' was shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' AfterSelect fires on each new selection, so every click on a node rebuilds the query state
    ''' through wp_SetFilterQuery.
    ''' </summary>
    Private Sub tvMyReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyReports.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Excel Export"
    ''' <summary>
    ''' Exports the grid for the selected report, then opens the file. The guard skips only the root
    ''' (Tag 0) and an empty grid. Because Or evaluates both sides, a missing SelectedNode raises an
    ''' exception, which the Catch reports.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim today As String
        Dim report As String
        Dim now As String
        Dim Folder As String
        Dim filepath As String
        Try
            'Exit method if no record found
            If Me.tvMyReports.SelectedNode.Tag = 0 Or grdReports.Rows.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Both strings follow the current culture's format. Slashes and colons are replaced
            ' because they are not allowed in Windows file names. A time of 14:05:30 becomes
            ' 14_05_30, while separators such as '.' or '-' pass through unchanged.
            today = System.DateTime.Now.ToShortDateString()
            now = System.DateTime.Now.ToLongTimeString
            report = Me.tvMyReports.SelectedNode.Text
            today = today.Replace("/", "_")
            now = now.Replace(":", "_")
            ' The export folder is a fixed path, so every export from this form lands in the same
            ' place.
            Folder = "C:\Temp\TimeTracker"

            'Create export folder if not exist
            If Directory.Exists(Folder) = False Then
                ' CreateDirectory also creates any missing parent folders, such as C:\Temp.
                Directory.CreateDirectory(Folder)
            End If

            ' No separator follows the "TimeTracker" prefix. With the report "Task Summary" and
            ' the time 14_05_30, the name is TimeTrackerTask Summary_<date>_14_05_30.xls. Two
            ' exports of the same report within one second produce the same path.
            filepath = Folder + "\TimeTracker" + report + "_" + today + "_" + now + ".xls"

            'Export to excel
            ExportExcel.Export(Me.grdReports, filepath)

            'Inform user about export
            MsgBox("Data exported to Excel ! Filename: " + filepath, MsgBoxStyle.Information, "Export Report")

            'Open excel file
            wp_OpenExcelDocument(filepath)

            today = Nothing
            now = Nothing
            filepath = Nothing

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The success-path cursor reset is skipped when an exception is thrown, so the Catch
            ' restores the cursor before showing the message.
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' UseShellExecute lets the shell open the file with whatever program is registered for .xls,
    ''' in a maximized window. If no program is registered, Start throws and the error is shown.
    ''' </summary>
    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try
            Dim proProcess As New Process
            Dim psi As New ProcessStartInfo
            psi.FileName = File
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            proProcess.StartInfo = psi
            ' proProcess is started with psi and then disposed.
            proProcess.Start()
            ' Dispose releases only this Process component; the program it launched keeps running.
            proProcess.Dispose()
            psi = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Performs the same export as btnExport_Click, but its guard checks only the row count. It
    ''' therefore also exports when the root node is selected, using the root's text in the file
    ''' name.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Dim today As String
        Dim report As String
        Dim now As String
        Dim Folder As String
        Dim filepath As String
        Try
            'Exit method if no record found
            If grdReports.Rows.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            today = System.DateTime.Now.ToShortDateString()
            now = System.DateTime.Now.ToLongTimeString
            report = Me.tvMyReports.SelectedNode.Text
            today = today.Replace("/", "_")
            now = now.Replace(":", "_")
            Folder = "C:\Temp\TimeTracker"

            'Create export folder if not exist
            If Directory.Exists(Folder) = False Then
                Directory.CreateDirectory(Folder)
            End If

            filepath = Folder + "\TimeTracker" + report + "_" + today + "_" + now + ".xls"

            'Export to excel
            ExportExcel.Export(Me.grdReports, filepath)

            'Inform user about export
            MsgBox("Data exported to Excel ! Filename: " + filepath, MsgBoxStyle.Information, "Export Report")

            'Open excel file
            wp_OpenExcelDocument(filepath)

            today = Nothing
            now = Nothing
            filepath = Nothing

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Treeview"
    ''' <summary>
    ''' Builds the whole report hierarchy in one pass and appends it to tvMyReports. A second call
    ''' would add a second root, so it is called only from Load. Nodes.Add(String) sets the node
    ''' text, which is then overwritten, and the New TreeNode objects are replaced at once by the
    ''' returned nodes. Group nodes carry 0, 1000-7000 or 1001 as their Tag. Leaves carry 1-12,
    ''' 21-22, 31, 41-43, 51-52 and 61, the ids wp_SetFilterQuery acts on.
    ''' </summary>
    Private Sub wp_FillPMTree()
        Dim nodeRoot As New TreeNode
        Dim nodeTimesheet, nodeCurrentMonth, nodeLastMonth, nodeAll, nodeTimesheetDetails As TreeNode
        Dim nodeProjectSummary, nodeTaskSummary, LastTimeSheet, TimesheetSummary, EmployeeCosting As TreeNode
        Dim ECCurrentMonth, ECLastMonth, ECAllMonth As TreeNode
        Dim nodeTimeInOut, nodeForgot As TreeNode
        Dim nodeLeave, nodeLeaveDetails, nodeLeaveProdSummary As TreeNode
        Dim nodeHoliday, nodeHolidayList As TreeNode
        Dim nodeMaster, nodeProject, nodeWork, nodeEmployee As TreeNode
        Dim nodeExpense, nodeExpenseDetail, nodeExpenseSummary As TreeNode
        Dim nodeProjectManager, nodeEstimatedvsActual As TreeNode

        Try

            nodeRoot = tvMyReports.Nodes.Add("Main")
            nodeRoot.Text = "Project Manager"
            ' Tag 0 marks the root; btnExport_Click checks for it to refuse export.
            nodeRoot.Tag = 0

            nodeTimesheet = New TreeNode
            nodeTimesheet = nodeRoot.Nodes.Add("PMTimesheet")
            nodeTimesheet.Text = "Timesheet"
            ' Group ids are multiples of 1000, or 1001 for the nested Time In-Out group, so they
            ' fall outside the leaf cases in wp_SetFilterQuery.
            nodeTimesheet.Tag = 1000

            nodeTimeInOut = New TreeNode
            nodeTimeInOut = nodeTimesheet.Nodes.Add("Timesheet")
            nodeTimeInOut.Text = "Time In-Out"
            nodeTimeInOut.Tag = 1001

            nodeCurrentMonth = New TreeNode
            nodeCurrentMonth = nodeTimeInOut.Nodes.Add("CurrentMonth")
            nodeCurrentMonth.Text = "Current Month"
            nodeCurrentMonth.Tag = 1

            nodeLastMonth = New TreeNode
            nodeLastMonth = nodeTimeInOut.Nodes.Add("LastMonth")
            nodeLastMonth.Text = "Last Month"
            nodeLastMonth.Tag = 2

            nodeAll = New TreeNode
            nodeAll = nodeTimeInOut.Nodes.Add("All")
            nodeAll.Text = "All"
            nodeAll.Tag = 3

            TimesheetSummary = New TreeNode
            TimesheetSummary = nodeTimesheet.Nodes.Add("TimesheetSummary")
            TimesheetSummary.Text = "Timesheet Summary"
            ' Display order follows the order of the Add calls, not the Tag values, so Timesheet
            ' Summary (9) appears above Timesheet Details (4).
            TimesheetSummary.Tag = 9

            nodeTimesheetDetails = New TreeNode
            nodeTimesheetDetails = nodeTimesheet.Nodes.Add("TimesheetDetails")
            nodeTimesheetDetails.Text = "Timesheet Details"
            nodeTimesheetDetails.Tag = 4

            LastTimeSheet = New TreeNode
            LastTimeSheet = nodeTimesheet.Nodes.Add("LastSubmittedTimesheet")
            LastTimeSheet.Text = "Last Submitted Timesheet"
            LastTimeSheet.Tag = 8

            nodeProjectSummary = New TreeNode
            nodeProjectSummary = nodeTimesheet.Nodes.Add("ProjectSummary")
            nodeProjectSummary.Text = "Project Summary"
            nodeProjectSummary.Tag = 5

            nodeTaskSummary = New TreeNode
            nodeTaskSummary = nodeTimesheet.Nodes.Add("TaskSummary")
            nodeTaskSummary.Text = "Task Summary"
            nodeTaskSummary.Tag = 6

            EmployeeCosting = New TreeNode
            EmployeeCosting = nodeTimesheet.Nodes.Add("EmployeeCosting")
            EmployeeCosting.Text = "Employee Costing"
            ' Employee Costing is a nested group under Timesheet with its own group id. Its three
            ' leaves use 10, 11 and 12.
            EmployeeCosting.Tag = 7000

            ECCurrentMonth = New TreeNode
            ECCurrentMonth = EmployeeCosting.Nodes.Add("ECCurrentMonth")
            ECCurrentMonth.Text = "Current Month"
            ECCurrentMonth.Tag = 10

            ECLastMonth = New TreeNode
            ECLastMonth = EmployeeCosting.Nodes.Add("ECLastMonth")
            ECLastMonth.Text = "Last Month"
            ECLastMonth.Tag = 11

            ECAllMonth = New TreeNode
            ECAllMonth = EmployeeCosting.Nodes.Add("ECAllMonth")
            ECAllMonth.Text = "All"
            ECAllMonth.Tag = 12

            nodeForgot = New TreeNode
            nodeForgot = nodeTimesheet.Nodes.Add("Forgot Timesheet")
            nodeForgot.Text = "Forgot Timesheet"
            nodeForgot.Tag = 7

            nodeLeave = New TreeNode
            nodeLeave = nodeRoot.Nodes.Add("Leave")
            nodeLeave.Text = "Leave"
            nodeLeave.Tag = 2000

            nodeLeaveDetails = New TreeNode
            nodeLeaveDetails = nodeLeave.Nodes.Add("LeaveDetails")
            nodeLeaveDetails.Text = "Details"
            nodeLeaveDetails.Tag = 21

            nodeLeaveProdSummary = New TreeNode
            nodeLeaveProdSummary = nodeLeave.Nodes.Add("Summary")
            nodeLeaveProdSummary.Text = "Summary"
            nodeLeaveProdSummary.Tag = 22

            nodeHoliday = New TreeNode
            nodeHoliday = nodeRoot.Nodes.Add("Holiday")
            nodeHoliday.Text = "Holiday"
            nodeHoliday.Tag = 3000

            nodeHolidayList = New TreeNode
            nodeHolidayList = nodeHoliday.Nodes.Add("HolidayList")
            nodeHolidayList.Text = "List"
            nodeHolidayList.Tag = 31

            nodeMaster = New TreeNode
            nodeMaster = nodeRoot.Nodes.Add("Master")
            nodeMaster.Text = "Master"
            nodeMaster.Tag = 4000

            nodeProject = New TreeNode
            nodeProject = nodeMaster.Nodes.Add("Project")
            nodeProject.Text = "Project"
            nodeProject.Tag = 41

            nodeWork = New TreeNode
            nodeWork = nodeMaster.Nodes.Add("Work")
            nodeWork.Text = "Work"
            nodeWork.Tag = 42

            nodeEmployee = New TreeNode
            nodeEmployee = nodeMaster.Nodes.Add("Employee")
            nodeEmployee.Text = "Employee"
            nodeEmployee.Tag = 43

            nodeExpense = New TreeNode
            nodeExpense = nodeRoot.Nodes.Add("Expense")
            nodeExpense.Text = "Expense"
            nodeExpense.Tag = 5000

            nodeExpenseSummary = New TreeNode
            nodeExpenseSummary = nodeExpense.Nodes.Add("ExpenseSummary")
            nodeExpenseSummary.Text = "Summary"
            nodeExpenseSummary.Tag = 51

            nodeExpenseDetail = New TreeNode
            nodeExpenseDetail = nodeExpense.Nodes.Add("ExpenseDetail")
            nodeExpenseDetail.Text = "Details"
            nodeExpenseDetail.Tag = 52

            nodeProjectManager = New TreeNode
            ' This top-level node has the same text, "Project", as the leaf under Master; only the
            ' Tag (6000 versus 41) tells them apart.
            nodeProjectManager = nodeRoot.Nodes.Add("Project")
            nodeProjectManager.Text = "Project"
            nodeProjectManager.Tag = 6000

            nodeEstimatedvsActual = New TreeNode
            nodeEstimatedvsActual = nodeProjectManager.Nodes.Add("Projectsummary")
            nodeEstimatedvsActual.Text = "Estimated Vs Actual"
            nodeEstimatedvsActual.Tag = 61

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Both query fields are cleared first. Selecting a group node, which matches no case, then
    ''' leaves no stale query from the previous leaf. A new leaf added to the tree runs no query
    ''' until its id is added here.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Dim Id As String

        Try
            ws_Query = ""
            ws_Selection = ""

            ' The Tag becomes a String, and each Case compares it as a number. For example "1001"
            ' matches nothing, while "12" reaches Case 12.
            Id = CStr(Me.tvMyReports.SelectedNode.Tag)

            Select Case Id
                ' Every listed id makes the same wp_Query call; the branches differ only in which
                ' ids they admit.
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
                Case 21
                    wp_Query()
                Case 22
                    wp_Query()
                Case 31
                    wp_Query()
                Case 41
                    wp_Query()
                Case 42
                    wp_Query()
                Case 43
                    wp_Query()
                Case 51
                    wp_Query()
                Case 52
                    wp_Query()
                Case 61
                    wp_Query()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "IMaster"
    ''' <summary>
    ''' These members exist to satisfy IMaster and do nothing. wf_Isvalid has no Return, so it
    ''' yields False, the Boolean default.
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
