' Shows the signed-in employee's own reports as a tree of report nodes beside a grid that holds
' the selected report's rows. Load checks the export right and builds either the Lite tree
' (lg_Edition 8) or the full tree, and each node's Tag is the report key. Selecting a node runs
' wp_SetFilterQuery, which resets ws_Query and passes report keys on to wp_Query. wp_Query builds
' SQL for gl_EmpID, fills a DataTable through clsDataStore.Access, rewrites some cells with
' per-row lookups, binds the grid and calls wp_SetControlEdition to hide helper columns. Both
' export buttons write the bound grid to an .xls file under C:\Temp\TimeTracker and open it, and
' the handlers report exceptions in a message box titled TimeTracker instead of passing them on.
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Public Class frmMyReport
    Implements IMaster

    ''' <summary>
    ''' SQL text that wp_Query last built for the selected report. wp_SetFilterQuery empties it
    ''' before every selection, so after a grouping node is picked it stays empty while the grid
    ''' still shows the previous report.
    ''' </summary>
    Private ws_Query As String
    Private ws_Selection As String
    ''' <summary>
    ''' Export right of the current profile, passed to gp_CheckModuleRights by wp_CheckRightsOnLoad
    ''' and then used to enable btnExExcel. It keeps its default False when gl_ProfileID is -1,
    ''' because the check is skipped then.
    ''' </summary>
    Private wb_Export As Boolean

#Region " IMaster "
    ''' <summary>
    ''' The IMaster members have no statements: wf_Isvalid returns False, the Boolean default, and
    ''' the add, clear, delete, edit, fill and retrieve calls leave the form unchanged.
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

    Private Sub frmMyReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            objfrmMyReport = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form: icon, export rights, then the report tree. The tree-fill methods add nodes
    ''' without clearing tvMyReports first, so running them a second time on the same instance would
    ''' add a second root. The wait cursor is restored after the Try, so it is reset whether the
    ''' setup succeeded or not.
    ''' </summary>
    Private Sub frmMyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            'Check rights
            wp_CheckRightsOnLoad()
            ' Edition 8 gets only the timesheet branch, with three project-summary reports (tags
            ' 1003 to 1005). Any other edition gets the full tree, which also has the leave,
            ' holiday and expense branches.
            Select Case lg_Edition
                Case 8
                    'Lite edition is being used
                    wp_FillLiteTree()

                Case Else
                    'Fill tree
                    wp_FillMyTree()
            End Select
            ' Both trees have a single root, "My Report View" with Tag 0, so Item(0) is that root.
            ' Expand opens only the root, which makes its direct children visible and leaves the
            ' nested groups collapsed. If the tree fill failed before adding the root, Item(0)
            ' throws and the Catch below reports it.
            tvMyReports.Nodes.Item(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Close raises FormClosed, so the FormClosed handler above runs after this call.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Every change of selection runs the whole chain wp_SetFilterQuery, wp_Query and
    ''' wp_SetControlEdition. All three read tvMyReports.SelectedNode rather than e.Node, so they
    ''' depend on the node that raised the event still being selected while they run.
    ''' </summary>
    Private Sub tvMyReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyReports.AfterSelect
        ' The wait cursor is set before the Try and restored after it. The Catch does not rethrow,
        ' so the arrow cursor comes back both on success and on error.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Set query by populating the variable wsquery
            Call wp_SetFilterQuery()
            ' The Tag is read again here only to pick the no-op case below. The report itself was
            ' already loaded inside wp_SetFilterQuery.
            Dim key As String = CType(tvMyReports.SelectedNode.Tag, String)
            Select Case key

                ' For these tags wp_Query has already run ws_Query, bound its DataTable and
                ' hidden the helper columns, so the grid is left as it is. Group nodes are not
                ' listed.
                Case 1, 2, 3, 5, 1003, 1004, 1005
                    'Query already executed and bound by wp_Query

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Exports whatever report is bound to grdReports. wp_CheckRightsOnLoad changes only
    ''' btnExExcel's Enabled state, not this button's.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' The root and the group nodes (nodes with children) are excluded, so the grid left
            ' from the previous report is not exported under a group's name.
            If (tvMyReports.SelectedNode.Nodes.Count > 0 Or grdReports.Rows.Count = 0) Then
                ' The test uses Or, so both sides are evaluated. With no selected node,
                ' SelectedNode.Nodes throws and the Catch shows the message. The early exit
                ' happens before the wait cursor is set, so there is no cursor to restore.
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Date and time come from two separate Date.Now calls, formatted in the user's
            ' culture. Only "/" and ":" are replaced, because Windows file names cannot contain
            ' them. Other separators such as "." or "-" are kept, and a time "14:05:09" becomes
            ' "14_05_09".
            Dim dtsDate As String = Date.Now.ToShortDateString
            Dim dtsTime As String = Date.Now.ToLongTimeString
            ' The selected node's display text becomes part of the file name, for example "Current
            ' Month" or "Last submitted Timesheet".
            Dim ssReportName As String = tvMyReports.SelectedNode.Text
            dtsDate = dtsDate.Replace("/", "_")
            dtsTime = dtsTime.Replace(":", "_")
            ' Fixed export folder, created on first use. CreateDirectory also creates any missing
            ' parent folder, such as C:\Temp.
            Dim wPath As String = "C:\Temp\TimeTracker"
            If Not System.IO.Directory.Exists(wPath) Then
                System.IO.Directory.CreateDirectory(wPath)
            End If
            ' The file name is "\TimeTracker" joined to the report text with no separator, then
            ' the date and the time. Selecting "Task Summary" gives
            ' C:\Temp\TimeTracker\TimeTrackerTask Summary_<date>_<time>.xls. The time part keeps
            ' two exports of the same report on one day apart, down to the second.
            Dim ssFileName As String = wPath & "\TimeTracker" & ssReportName & "_" & dtsDate & "_" & dtsTime & ".xls"

            ' The steps run in order: export, then a message box that blocks until the user
            ' confirms it, and only then opening the file.
            ExportExcel.Export(grdReports, ssFileName)
            MsgBox("Data exported to Excel ! Filename: " & ssFileName, _
                        MsgBoxStyle.Information, "Export Report")
            wp_OpenExcelDocument(ssFileName)
            dtsDate = Nothing
            dtsTime = Nothing
            ssFileName = Nothing
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            ' The cursor is reset here as well, because an exception raised after the wait cursor
            ' was set skips the reset at the end of the Try.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Opens the exported file with the program Windows associates with its extension.
    ''' UseShellExecute True is what allows a document path, rather than an executable, as FileName.
    ''' Failures such as a missing file association appear in a message box after the export has
    ''' already been written.
    ''' </summary>
    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try
            Dim p As New Process
            Dim objStartInfo As New ProcessStartInfo

            objStartInfo.FileName = File
            objStartInfo.UseShellExecute = True
            objStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            p.StartInfo = objStartInfo
            ' p launches the document and is disposed right away.
            p.Start()
            p.Dispose()

            objStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar export whose Enabled state comes from wp_CheckRightsOnLoad. Like btnExport, it
    ''' rejects an empty grid and the root and group nodes.
    ''' </summary>
    Private Sub btnExExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExExcel.Click
        Try

            ' OrElse checks the row count first, so with an empty grid the selected node is never
            ' read. With rows in the grid and no selected node, SelectedNode.Nodes throws and the
            ' Catch reports it.
            If grdReports.Rows.Count = 0 OrElse tvMyReports.SelectedNode.Nodes.Count > 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim dtsDate As String = Date.Now.ToShortDateString
            Dim dtsTime As String = Date.Now.ToLongTimeString
            Dim ssReportName As String = tvMyReports.SelectedNode.Text
            dtsDate = dtsDate.Replace("/", "_")
            dtsTime = dtsTime.Replace(":", "_")
            Dim wPath As String = "C:\Temp\TimeTracker"
            If Not System.IO.Directory.Exists(wPath) Then
                System.IO.Directory.CreateDirectory(wPath)
            End If
            ' Same naming pattern as btnExport. Exporting the same report through either button
            ' within the same second produces the same file name.
            Dim ssFileName As String = wPath & "\TimeTracker" & ssReportName & "_" & dtsDate & "_" & dtsTime & ".xls"

            ExportExcel.Export(grdReports, ssFileName)
            MsgBox("Data exported to Excel ! Filename: " & ssFileName, _
                        MsgBoxStyle.Information, "Export Report")
            wp_OpenExcelDocument(ssFileName)
            dtsDate = Nothing
            dtsTime = Nothing
            ssFileName = Nothing
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            ' Needed for the same reason as in btnExport: an exception after the wait cursor was
            ' set skips the reset at the end of the Try.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


#Region " Fill tree "
    ''' <summary>
    ''' Builds the full-edition tree. Tags are the report keys read by wp_SetFilterQuery, wp_Query
    ''' and wp_SetControlEdition. Tags 0, 1000, 1001, 2000, 3000 and 4000 are grouping nodes that
    ''' load nothing; the other tags are reports. Siblings appear in the order of the Add calls, not
    ''' in tag order.
    ''' </summary>
    Private Sub wp_FillMyTree()
        Try

            Dim MainNode As New TreeNode

            ' Nodes.Add with a string creates a node whose text is that string and returns it. The
            ' text is then replaced by the caption, so the string passed to Add has no lasting
            ' effect.
            MainNode = Me.tvMyReports.Nodes.Add("Main")
            MainNode.Text = "My Report View"
            ' No case in any Select matches Tag 0, so selecting the root leaves the grid as it
            ' was.
            MainNode.Tag = 0

            'MY TIMESHEET
            Dim MyTimesheetnode As New TreeNode
            MyTimesheetnode = MainNode.Nodes.Add("MyTimesheet")
            MyTimesheetnode.Text = "My Timesheet"
            ' 1000 here and 1001 below are grouping tags; only the leaves under them load data.
            MyTimesheetnode.Tag = 1000

            Dim TimeSheetNode As New TreeNode
            TimeSheetNode = MyTimesheetnode.Nodes.Add("Timesheet")
            TimeSheetNode.Text = "Timesheet (Time In-Out)"
            TimeSheetNode.Tag = 1001

            Dim CurrentMonth As New TreeNode
            CurrentMonth = TimeSheetNode.Nodes.Add("CurrentMonth")
            CurrentMonth.Text = "Current Month"
            ' Tags 1, 2 and 3 load the time in-out report for the current month, the previous
            ' month and all months.
            CurrentMonth.Tag = 1

            Dim LastMonth As New TreeNode
            LastMonth = TimeSheetNode.Nodes.Add("LastMonth")
            LastMonth.Text = "Last Month"
            LastMonth.Tag = 2


            Dim All As New TreeNode
            All = TimeSheetNode.Nodes.Add("All")
            All.Text = "All"
            All.Tag = 3

            Dim TimesheetSummary As New TreeNode
            TimesheetSummary = MyTimesheetnode.Nodes.Add("TimesheetSummary")
            TimesheetSummary.Text = "Timesheet Summary"
            TimesheetSummary.Tag = 4

            Dim TimesheetDetails As New TreeNode
            TimesheetDetails = MyTimesheetnode.Nodes.Add("TimesheetDetails")
            TimesheetDetails.Text = "Timesheet Details"
            TimesheetDetails.Tag = 5

            Dim LastSubmittedTimesheet As New TreeNode
            LastSubmittedTimesheet = MyTimesheetnode.Nodes.Add("LastSubmittedTimesheet")
            LastSubmittedTimesheet.Text = "Last submitted Timesheet"
            ' Tag 9 is shown before tags 6, 7 and 8 because it is added before them.
            LastSubmittedTimesheet.Tag = 9

            Dim ProjectSummary As New TreeNode
            ProjectSummary = MyTimesheetnode.Nodes.Add("ProjectSummary")
            ProjectSummary.Text = "Project Summary"
            ProjectSummary.Tag = 6

            Dim TaskSummary As New TreeNode
            TaskSummary = MyTimesheetnode.Nodes.Add("TaskSummary")
            TaskSummary.Text = "Task Summary"
            TaskSummary.Tag = 7

            Dim ForgotTimesheet As New TreeNode
            ForgotTimesheet = MyTimesheetnode.Nodes.Add("ForgotTimesheet")
            ForgotTimesheet.Text = "Forgot Timesheet"
            ForgotTimesheet.Tag = 8

            'LEAVE
            Dim LeaveNode As New TreeNode
            LeaveNode = MainNode.Nodes.Add("Leave")
            LeaveNode.Text = "Leave"
            ' Tag 21 lists leave days one by one, and tag 22 totals them per leave type against
            ' the allowance.
            LeaveNode.Tag = 2000

            Dim LeaveDetails As New TreeNode
            LeaveDetails = LeaveNode.Nodes.Add("LeaveDetails")
            LeaveDetails.Text = "Details"
            LeaveDetails.Tag = 21

            Dim LeaveSummary As New TreeNode
            LeaveSummary = LeaveNode.Nodes.Add("LeaveSummary")
            LeaveSummary.Text = "Summary"
            LeaveSummary.Tag = 22

            'HOLIDAY
            Dim HolidayNode As New TreeNode
            HolidayNode = MainNode.Nodes.Add("Holiday")
            HolidayNode.Text = "Holiday"
            ' Tag 31 lists the holidays of the holiday list assigned to the employee.
            HolidayNode.Tag = 3000

            Dim HolidayList As New TreeNode
            HolidayList = HolidayNode.Nodes.Add("HolidayList")
            HolidayList.Text = "List"
            HolidayList.Tag = 31

            'EXPENSE
            Dim ExpenseNode As New TreeNode
            ExpenseNode = MainNode.Nodes.Add("Expense")
            ExpenseNode.Text = "Expense"
            ' Tag 41 lists expenses, and tag 42 lists their detail lines.
            ExpenseNode.Tag = 4000

            Dim ExpenseSummary As New TreeNode
            ExpenseSummary = ExpenseNode.Nodes.Add("ExpenseSummary")
            ExpenseSummary.Text = "Summary"
            ExpenseSummary.Tag = 41

            Dim ExpenseDetail As New TreeNode
            ExpenseDetail = ExpenseNode.Nodes.Add("ExpenseDetail")
            ExpenseDetail.Text = "Details"
            ExpenseDetail.Tag = 42

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Set Filter Query "

    ''' <summary>
    ''' Clears the previous query text and passes report tags on to wp_Query. Every case makes the
    ''' same call, so the Select only serves as the list of tags that load data. Tags missing from
    ''' it (0, 1000, 1001, 1002, 2000, 3000, 4000) return without touching the grid. A new report
    ''' tag must be added here as well as in wp_Query.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Try
            ws_Query = ""
            ws_Selection = ""
            ' SelectedNode must be set. When it is Nothing, reading Tag throws and the Catch shows
            ' the message.
            Dim key As String = CType(tvMyReports.SelectedNode.Tag, String)
            Select Case key

                Case 1
                    'MY TIMESHEET (Current month)
                    Call wp_Query()


                Case 2
                    'MY TIMESHEET (Last month)
                    Call wp_Query()


                Case 3
                    'MY TIMESHEET (All)
                    Call wp_Query()

                Case 4
                    'My Timesheet (Summary)
                    Call wp_Query()

                Case 5
                    'My Timesheet (Details)
                    Call wp_Query()

                Case 6
                    'My Timesheet - Project Summary
                    Call wp_Query()

                Case 7
                    'My Timesheet - Task Summary
                    Call wp_Query()

                Case 8
                    'My - Forgot Timesheet
                    Call wp_Query()

                Case 9
                    'My - Last Submitted Timesheet
                    Call wp_Query()

                Case 21
                    'LEAVE DETAILS
                    Call wp_Query()

                Case 22
                    'LEAVE SUMMARY
                    Call wp_Query()

                Case 31
                    'HOLIDAY LIST
                    Call wp_Query()

                Case 41
                    'EXPENSE SUMMARY
                    Call wp_Query()

                Case 42
                    'EXPENSE DETAILS
                    Call wp_Query()

                Case 1003
                    'PROJECT SUMMARY - CURRENT MONTH
                    Call wp_Query()

                Case 1004
                    'PROJECT SUMMARY - LAST MONTH
                    Call wp_Query()

                Case 1005
                    'PROJECT SUMMARY - ALL
                    Call wp_Query()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Query "
    ''' <summary>
    ''' Loads one report into grdReports, chosen by the selected node's Tag. Most cases follow the
    ''' same steps: set the caption in lblText, build ws_Query with gl_EmpID in it, fill a
    ''' DataTable, rewrite some cells with per-row lookups, bind, then call wp_SetControlEdition.
    ''' Tags 6, 7, 8, 31, 41 and 42 bind FillStatement's result directly and skip
    ''' wp_SetControlEdition, so all of their columns stay visible.
    ''' </summary>
    Private Sub wp_Query()
        ' ws_DTableNew is used only by tags 21 and 22, and ws_DTable by the other cases that fill
        ' a table before binding. Tags 2, 3 and 1003 to 1005 replace ws_DTable with a new table
        ' first.
        Dim ws_DTableNew As New Data.DataTable
        Dim ws_DTable As Data.DataTable
        Dim ws_CommandBuilder As ClsConditionBuilder
        Dim ws_SubQuery As String
        ws_DTable = New Data.DataTable
        ws_CommandBuilder = New ClsConditionBuilder
        Try

            ' The grid is unbound before the new query runs. If the query fails, the grid is left
            ' empty rather than showing the previous report under the new caption.
            grdReports.DataSource = Nothing

            Dim key As String = CType(tvMyReports.SelectedNode.Tag, String)

            Select Case key

                Case 1
                    ' MY TIMESHEET (Current month)
                    Dim ws_Reason, ws_Leave As String
                    Dim myrow As Data.DataRow
                    Dim lvType As Long
                    lblText.Text = "My Timesheet - Current Month"
                    If lg_Edition = 8 Then
                        ' The inner query gives one row per timesheet date and leave/holiday ids,
                        ' with the earliest From time, the latest To time and the summed hours.
                        ' For example, details 09:00-12:00 (3) and 13:00-17:30 (4.5) give Time In
                        ' 09:00, Time Out 17:30 and 7.5 hours. The month and the year are compared,
                        ' so only the current month is included.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                         "empName AS [Employee]," & _
                                         ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                         ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                    " FROM ( SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                                                " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT," & _
                                                "Timesheet.tmNotes," & _
                                                " SUM(tmdNoofHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID" & _
                                            " FROM ((TimesheetDetail " & _
                                                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID) " & _
                                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID" & _
                                            " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                                " tmNotes,lvID,lvType_syscID,rlID,hllID " & _
                                        " ) A WHERE MONTH(tmDate)= Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") AND empID = " & gl_EmpID

                    Else
                        ' Full-edition variant: the inner query also groups by
                        ' Task.tsIncludeInWrkHrs and keeps only groups where it equals
                        ' BooleanValue(True). A day with 3 hours on a counted task and 2 hours on
                        ' an uncounted task gives one row with 3 hours, and Time In and Time Out
                        ' come only from the counted details. A day with only uncounted tasks does
                        ' not appear.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                              "empName AS [Employee]," & _
                                              ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                              ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                         " FROM " & _
                                         "( SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                                         " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT, Timesheet.tmNotes," & _
                                         " SUM(tmdNoofHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID" & _
                                         " FROM ((TimesheetDetail " & _
                                         " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID) " & _
                                         " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                         " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID" & _
                                         " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                         " tmNotes,Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                                         " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & _
                                         ") A WHERE MONTH(tmDate)= Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") AND empID = " & gl_EmpID


                    End If

                    ' The three passes below work on Remarks, which the query creates as an empty
                    ' string. They run in a fixed order: holiday name, then leave name, then
                    ' requested-leave name. The holiday and requested-leave passes fill only an
                    ' empty Remarks, while the leave pass overwrites it. A day with a holiday and
                    ' a leave shows the leave, and a day with a holiday and a request shows the
                    ' holiday.
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("hllID")) = False Then
                            ' If the lookup finds nothing, or gives a null or empty name, Remarks
                            ' stays unchanged.
                            ws_SubQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & myrow.Item("hllID")
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            If ws_Reason <> "" Then

                                If myrow.Item("Remarks") = "" Then
                                    myrow.Item("Remarks") = ws_Reason
                                End If

                            End If

                        End If

                    Next
                    'Add reason leave/sign-out reason

                    For Each myrow In ws_DTable.Rows
                        ' Half-day leave is marked by appending "(h)", so a half-day leave named
                        ' "Sick" shows as "Sick(h)". This pass writes Remarks without checking it,
                        ' so it replaces a holiday name set by the first pass.
                        If IsDBNull(myrow.Item("lvID")) = False Then
                            ws_SubQuery = "SELECT lvName FROM Leave WHERE lvID = " & myrow.Item("lvID")
                            ws_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Leave <> "" Then
                                If myrow.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    myrow.Item("Remarks") = ws_Leave & "(h)"
                                Else


                                    myrow.Item("Remarks") = ws_Leave
                                End If
                            End If

                        End If

                    Next
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("rlID")) = False Then
                            ' Requested leave is resolved in two steps. First comes the request's
                            ' rlType_usrcID, then the leave name from a timesheet on the same date
                            ' whose request has that type. A missing request gives 0, which then
                            ' becomes the filter value in the name lookup.
                            ws_SubQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & myrow.Item("rlID")
                            lvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            ' A new builder for each row, so each row's query is made only from
                            ' its own BaseQuery and its own tmDate condition.
                            ws_CommandBuilder = New ClsConditionBuilder

                            ws_SubQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID WHERE rlType_usrcID = " & lvType & ""
                            ws_CommandBuilder.BaseQuery = ws_SubQuery
                            ' The row's Date value, which is tmDate under its alias, supplies the
                            ' day to compare with tmDate.
                            ws_CommandBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, myrow("Date"), Nothing, True)

                            ws_SubQuery = ws_CommandBuilder.GetQuery()
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            ' Fills only an empty Remarks, so names set by the leave and holiday
                            ' passes take precedence.
                            If myrow.Item("Remarks") = "" Then
                                myrow.Item("Remarks") = ws_Reason
                            End If

                        End If

                    Next

                    ' Bind first, then hide. wp_SetControlEdition looks up the grid's band columns
                    ' by name, and those columns exist only after the table is bound.
                    grdReports.DataSource = ws_DTable
                    Call wp_SetControlEdition()

                ' Same steps as tag 1, but for the previous month; only the date condition
                ' differs.
                Case 2

                    'MY TIMESHEET (Last Month)
                    'Retrieve Employee data
                    Dim ws_Reason, ws_Leave As String
                    Dim myrow As Data.DataRow
                    Dim lvType As Long

                    lblText.Text = "My Timesheet - Last Month"

                    ws_DTable = New Data.DataTable


                    If lg_Edition = 8 Then

                        ' DbDateAdd moves the current date back one month before its month number
                        ' is taken, so a run in January matches month 12 of the previous year.
                        ' The year is compared too.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                        "empName AS [Employee]," & _
                                        ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                        ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                   " FROM ( SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked], " & _
                                    " lvID,lvType_syscID,rlID,hllID" & _
                                            " FROM ((TimesheetDetail " & _
                                            " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                           " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                           " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID" & _
                                           " GROUP BY tmDate,Timesheet.empID,Employee.empName,tmNotes, lvID,lvType_syscID,rlID,hllID " & _
                                         " ) A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1.0, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1.0, ClsValueParser.GetdbDate) & ") AND empID = " & gl_EmpID
                    Else
                        ' Full-edition variant with the same tsIncludeInWrkHrs grouping and HAVING
                        ' as tag 1. The month and the year are both taken from the same date moved
                        ' back one month, so they cannot disagree at a year boundary.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                        "empName AS [Employee]," & _
                                        ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                        ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                   " FROM " & _
                                   "(" & _
                                    " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                    " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked], " & _
                                    " lvID,lvType_syscID,rlID,hllID" & _
                                    " FROM ((TimesheetDetail " & _
                                    " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                    " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                    " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID" & _
                                    " GROUP BY tmDate,Timesheet.empID,Employee.empName,tmNotes," & _
                                    " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                                    " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & _
                                    ") A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1.0, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1.0, ClsValueParser.GetdbDate) & ") AND empID = " & gl_EmpID
                    End If
                    ' The same three Remarks passes as tag 1 follow, in the same order and with
                    ' the same precedence.
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)

                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("hllID")) = False Then
                            ws_SubQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & myrow.Item("hllID")
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Reason <> "" Then

                                If myrow.Item("Remarks") = "" Then
                                    myrow.Item("Remarks") = ws_Reason
                                End If

                            End If

                        End If

                    Next
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("lvID")) = False Then
                            ws_SubQuery = "SELECT lvName FROM Leave WHERE lvID = " & myrow.Item("lvID")
                            ws_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Leave <> "" Then
                                If myrow.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    myrow.Item("Remarks") = ws_Leave & "(h)"
                                Else


                                    myrow.Item("Remarks") = ws_Leave
                                End If
                            End If

                        End If

                    Next
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("rlID")) = False Then
                            ws_SubQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & myrow.Item("rlID")
                            lvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            ws_CommandBuilder = New ClsConditionBuilder

                            ws_SubQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID WHERE rlType_usrcID = " & lvType & ""
                            ws_CommandBuilder.BaseQuery = ws_SubQuery
                            ws_CommandBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, myrow("Date"), Nothing, True)

                            ws_SubQuery = ws_CommandBuilder.GetQuery()
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            If myrow.Item("Remarks") = "" Then
                                myrow.Item("Remarks") = ws_Reason
                            End If

                        End If

                    Next
                    grdReports.DataSource = ws_DTable
                    Call wp_SetControlEdition()


                ' All months for gl_EmpID, with no date condition. Each row that carries a
                ' holiday, leave or request id triggers extra single-value queries in the passes
                ' below, so the number of lookups grows with the history.
                Case 3

                    'MY TIMESHEET (ALL)
                    Dim ws_Reason, ws_Leave As String
                    Dim myrow As Data.DataRow
                    Dim lvType As Long
                    lblText.Text = "My Timesheet - All Month"

                    ws_DTable = New Data.DataTable


                    If lg_Edition = 8 Then
                        ' Lite variant: every task counts toward the hours, because there is no
                        ' tsIncludeInWrkHrs filter.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                        "empName AS [Employee]," & _
                                        ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                        ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                    " FROM ( SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName, MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT, SUM(tmdNoOfHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID " & _
                                             " FROM ((TimesheetDetail " & _
                                           " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                           " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                                           " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                           " GROUP BY tmDate,Timesheet.empID,Employee.empName,tmNotes, lvID,lvType_syscID,rlID,hllID " & _
                                            " ) A WHERE empID = " & gl_EmpID
                    Else
                        ' Full-edition variant with the tsIncludeInWrkHrs grouping and HAVING, as
                        ' in tags 1 and 2.
                        ws_Query = "SELECT DISTINCT tmDate AS [Date]," & _
                                        "empName AS [Employee]," & _
                                        ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                                        ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                    " FROM " & _
                                    "(" & _
                                     " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                                     " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT," & _
                                     " SUM(tmdNoOfHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID " & _
                                     " FROM ((TimesheetDetail " & _
                                     " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                     " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                                     " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                     " GROUP BY tmDate,Timesheet.empID,Employee.empName,tmNotes," & _
                                     " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                                     " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & _
                                     ") A WHERE empID = " & gl_EmpID
                    End If
                    ' The same three Remarks passes as tag 1 follow.
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("hllID")) = False Then
                            ws_SubQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & myrow.Item("hllID")
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Reason <> "" Then

                                If myrow.Item("Remarks") = "" Then
                                    myrow.Item("Remarks") = ws_Reason
                                End If

                            End If

                        End If

                    Next
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("lvID")) = False Then
                            ws_SubQuery = "SELECT lvName FROM Leave WHERE lvID = " & myrow.Item("lvID")
                            ws_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Leave <> "" Then
                                If myrow.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    myrow.Item("Remarks") = ws_Leave & "(h)"
                                Else


                                    myrow.Item("Remarks") = ws_Leave
                                End If
                            End If

                        End If

                    Next
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("rlID")) = False Then
                            ws_SubQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & myrow.Item("rlID")
                            lvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            ws_CommandBuilder = New ClsConditionBuilder

                            ws_SubQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID WHERE rlType_usrcID = " & lvType & ""
                            ws_CommandBuilder.BaseQuery = ws_SubQuery
                            ws_CommandBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, myrow("Date"), Nothing, True)

                            ws_SubQuery = ws_CommandBuilder.GetQuery()
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))

                            If myrow.Item("Remarks") = "" Then
                                myrow.Item("Remarks") = ws_Reason
                            End If

                        End If
                    Next
                    grdReports.DataSource = ws_DTable
                    Call wp_SetControlEdition()


                ' One row per Timesheet record, ordered by date, with no aggregation. Employee is
                ' joined twice: Emp1 is the timesheet owner and Emp2 is Emp1's reporting manager.
                ' Holiday, status and status reason come straight from joins, so only the Leave
                ' column is reworked afterwards.
                Case 4

                    'My Timesheet (Summary)
                    Dim ws_Reason, ws_Leave As String
                    Dim myrow As Data.DataRow
                    Dim lvType As Long
                    lblText.Text = "My - Timesheet Summary"
                    ws_Query = "SELECT tmDate AS [Date],Emp1.empName AS [Employee]," & _
                            " tmNoOfHours AS [Total Hours Worked],tmOTHours AS [OT Hours], HolidayList.hllName AS [Holiday]," & _
                            " Leave.lvName AS [Leave],  submitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager],tmNotes AS [Notes], sysChild.syscName AS [Status],Timesheet.lvID,lvType_syscID,Timesheet.rlID,Timesheet.hllID" & _
                            " FROM (((((Timesheet" & _
                            " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                            " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID)" & _
                            " LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID)" & _
                            " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)" & _
                            " LEFT JOIN sysChild ON Timesheet.tmStatus_syscID = sysChild.syscID)" & _
                            " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID" & _
                            " WHERE Timesheet.empID = " & gl_EmpID & " ORDER BY tmDate"

                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    ' Leave already holds lvName from the join. This pass writes it again so that
                    ' half-day leaves get the "(h)" suffix.
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("lvID")) = False Then
                            ws_SubQuery = "SELECT lvName FROM Leave WHERE lvID = " & myrow.Item("lvID")
                            ws_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))
                            If ws_Leave <> "" Then
                                If myrow.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    myrow.Item("Leave") = ws_Leave & "(h)"
                                Else


                                    myrow.Item("Leave") = ws_Leave
                                End If
                            End If

                        End If

                    Next

                    ' Requested leave is resolved as in tag 1, but the name goes into the Leave
                    ' column.
                    For Each myrow In ws_DTable.Rows
                        If IsDBNull(myrow.Item("rlID")) = False Then
                            ws_SubQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & myrow.Item("rlID")
                            lvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))


                            ws_CommandBuilder = New ClsConditionBuilder

                            ws_SubQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID WHERE rlType_usrcID = " & lvType & ""
                            ws_CommandBuilder.BaseQuery = ws_SubQuery
                            ws_CommandBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, myrow("Date"), Nothing, True)

                            ws_SubQuery = ws_CommandBuilder.GetQuery()
                            ws_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, "", clsDataStore.Access.GetSingleValue(ws_SubQuery))

                            ' Leave comes from a LEFT JOIN and is DBNull on days without an lvID,
                            ' so it is tested with IsDBNull before being compared with an empty
                            ' string. In both cases the requested-leave name fills it.
                            If IsDBNull(myrow.Item("Leave")) = True Then
                                myrow.Item("Leave") = ws_Reason
                            ElseIf myrow.Item("Leave") = "" Then
                                myrow.Item("Leave") = ws_Reason
                            End If
                        End If
                    Next

                    grdReports.DataSource = ws_DTable
                    Call wp_SetControlEdition()

                ' One row per timesheet detail, with its own from and to time and its project.
                ' Timesheet is the left side of the join, so a timesheet with no details still
                ' appears once with empty detail columns. Rows are ordered by date, then by start
                ' time.
                Case 5
                    'Timesheet Details
                    lblText.Text = "My - Timesheet Details"
                    ws_Query = " SELECT Timesheet.tmDate AS [Date],Emp1.empName AS [Employee], " & _
                               ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [From Time]," & _
                               ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [To Time], " & _
                               " Project.PMName AS [Project], TimesheetDetail.tmdtNotes AS [Description]" & _
                               " FROM (((Timesheet LEFT JOIN TimesheetDetail ON TimesheetDetail.tmID=Timesheet.tmID)" & _
                               " LEFT JOIN Project ON TimesheetDetail.pmID = Project.PMID)" & _
                               " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID) WHERE Timesheet.empID = " & gl_EmpID & " ORDER BY tmDate , TmdFromTime"
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    grdReports.DataSource = ws_DTable
                    Call wp_SetControlEdition()


                ' Hours per date and project for gl_EmpID. The employee filter sits in HAVING,
                ' after grouping; it gives the same rows as a WHERE would, because Employee.empId
                ' is a grouping column.
                Case 6
                    'Timesheet Project Summary
                    lblText.Text = "My Timesheet - Project Summary"
                    If lg_Edition = 8 Then
                        ws_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                                   " Employee.empName AS [Employee Name], Project.PMName AS [Project]," & _
                                   " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked]" & _
                                   " FROM (((TimeSheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                                   " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) " & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                                   " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                                   " GROUP BY Timesheet.tmDate, Employee.empName, Project.PMName, Employee.empId, Employee.empCostPerHr" & _
                                   " HAVING Employee.empId = " & gl_EmpID & ""
                    Else
                        ' The full variant also groups by Task.tsIncludeInWrkHrs without filtering
                        ' on it or showing it. A date and project with both counted and uncounted
                        ' tasks gives two rows, for example 5 and 2 hours, instead of one row of
                        ' 7.
                        ws_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                                  " Employee.empName AS [Employee Name], Project.PMName AS [Project]," & _
                                  " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked]" & _
                                  " FROM (((TimeSheetDetail " & _
                                  " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                                  " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) " & _
                                  " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                                  " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                                  " GROUP BY Timesheet.tmDate, Employee.empName, Project.PMName, Employee.empId, Employee.empCostPerHr,Task.tsIncludeInWrkHrs " & _
                                  " HAVING Employee.empId = " & gl_EmpID & ""
                    End If

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)


                ' Hours per date and task name. Task.tsIncludeInWrkHrs and empCostPerHr are
                ' grouping columns that are not shown, so rows split only when those values differ
                ' within one date and task.
                Case 7
                    'Timesheet Task Summary
                    lblText.Text = "My Timesheet - Task Summary"
                    ws_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                               " Employee.empName AS [Employee Name], Task.tsName AS [Task], " & _
                               " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked]" & _
                               " FROM ((TimesheetDetail " & _
                               " LEFT JOIN TimeSheet ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                               " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                               " GROUP BY Timesheet.tmDate, Employee.empName, Task.tsName, Employee.empID,Task.tsIncludeInWrkHrs,empCostPerHr " & _
                               " HAVING Employee.empID = " & gl_EmpID & ""
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' Forgot-timesheet requests of gl_EmpID, with the status name taken from sysChild.
                ' No date range or sort order is applied.
                Case 8
                    'My Timesheet - Forgot Timesheet
                    lblText.Text = "My Timesheet - Forgot Timesheet"
                    ws_Query = "SELECT ftrDate AS [Request Date],ftrTimesheetDate AS [Date], ftrReason AS [Reason],syscName AS [Status] " & _
                                " FROM ForgotTimesheetRequest " & _
                                " LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = sysChild.syscID " & _
                                " WHERE empID = " & gl_EmpID
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                ' The latest stmToDate of gl_EmpID, plus the day difference between it and
                ' gdt_SQLDate as computed in SQL by datediffformat. gdt_SQLDate is passed as a
                ' quoted yyyy-MM-dd string. An employee with no SubmitTimesheet rows gets an empty
                ' grid, because the query starts from SubmitTimesheet.
                Case 9
                    'My Timesheet - Last Submitted Timesheet
                    lblText.Text = "My Timesheet - Last Submitted Timesheet"
                    Dim ws_Date As String

                    ws_Date = Format(gdt_SQLDate, "yyyy-MM-dd")
                    ws_Query = "SELECT Employee.empName,MAX(stmToDate) AS [Last Submitted]," & _
                               ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "MAX(stmToDate)", "'" & ws_Date & "'") & " AS [Pending for (no of days)] " & _
                               " FROM SubmitTimesheet " & _
                               " LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID " & _
                               " WHERE Employee.empID = " & gl_EmpID & " GROUP BY employee.empName"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                    ' Hides empName, the column the query leaves without an alias, since this
                    ' report only covers the current employee.
                    Call wp_SetControlEdition()

                ' Two queries joined by UNION ALL. The first takes timesheets with a direct lvID
                ' and gets the leave name from that id. The second takes timesheets with an rlID
                ' and gets the name from the request's rlType_usrcID. Both take the status from
                ' the linked request. UNION ALL keeps duplicates, so a timesheet with both ids
                ' appears twice.
                Case 21

                    'Leave Details
                    lblText.Text = "Leave Details"

                    Dim myrow As Data.DataRow
                    ws_Query = "SELECT Timesheet.tmDate AS [Date], Leave.lvName AS [Leave], '1' AS [No of Days], sysChild.syscName AS [Status],lvType_syscID" & _
                                " FROM ((Timesheet " & _
                                " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID) " & _
                                " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
                                " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID " & _
                                " WHERE Timesheet.lvID <> 0 AND Timesheet.empID = " & gl_EmpID & " UNION ALL " & _
                                " SELECT Timesheet.tmDate AS [Date],Leave.lvName AS [Leave],'1' AS [No of Days],SysChild.syscName AS [Status],lvType_syscID" & _
                                " FROM ((Timesheet LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID)" & _
                                " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID) " & _
                                " LEFT JOIN syschild ON RequestLeave.rlStatus_syscID = Syschild.syscID" & _
                                " WHERE Timesheet.rlID <> 0 And Timesheet.empID = " & gl_EmpID

                    clsDataStore.Access.FillStatement(ws_Query, ws_DTableNew)
                    ' '1' is a text literal, so No of Days holds strings and half days are written
                    ' as the string "0.5". Rows with a null lvType_syscID keep "1".
                    For Each myrow In ws_DTableNew.Rows
                        If IsDBNull(myrow.Item("lvType_syscID")) = False Then
                            If myrow.Item("lvType_syscID") = eSysChild.HalfDay Then
                                myrow.Item("No of Days") = "0.5"
                            End If
                        End If
                    Next
                    grdReports.DataSource = ws_DTableNew
                    Call wp_SetControlEdition()


                ' One row per leave type allotted to gl_EmpID in EmployeeLeave. The 0.01 literals
                ' only create the Leave Taken and Outstanding columns; the loop below overwrites
                ' both on every row.
                Case 22
                    'LEAVE SUMMARY
                    lblText.Text = "Leave Summary"
                    Dim myrow As Data.DataRow
                    ws_Query = "SELECT Employee.empLeaveEffectiveDate AS [Effective Date]," & _
                               "Leave.lvName AS [Leave], EmployeeLeave.lvID," & _
                               "EmployeeLeave.elvDays AS [Total Leave]," & _
                               "0.01 AS [Leave Taken], " & _
                               " 0.01 AS [Outstanding]" & _
                               " FROM (EmployeeLeave " & _
                               " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID)" & _
                               " LEFT JOIN Employee ON EmployeeLeave.empID = Employee.empID" & _
                               " WHERE EmployeeLeave.empID = " & gl_EmpID

                    ' Double, so that half days can be added to the whole-day counts.
                    Dim ws_leavetot As Double
                    Dim ws_leaveused As Double
                    Dim ws_leavehalf As Double


                    clsDataStore.Access.FillStatement(ws_Query, ws_DTableNew)
                    For Each myrow In ws_DTableNew.Rows
                        'Calculate number of leaves taken

                        'Leaves taken includes both half days and full days. For half days, number will be 0.5.
                        ws_SubQuery = "SELECT COUNT(Timesheet.rlID) FROM Timesheet " & _
                                   " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
                                   " WHERE rlType_usrcID = " & myrow("lvID") & "" & _
                                   " AND Timesheet.empID = " & gl_EmpID & ""

                        ' Counts each timesheet linked to a request of this leave type as one day,
                        ' with no half-day distinction.
                        ws_leaveused = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))


                        ' The <> HalfDay test also drops rows whose lvType_syscID is NULL, because
                        ' a comparison with NULL is never true in SQL.
                        ws_SubQuery = "SELECT COUNT(lvID) FROM Timesheet WHERE empID = " & gl_EmpID & "" & _
                                    " AND lvID = " & myrow("lvID") & _
                                    " AND lvType_syscID <> " & eSysChild.HalfDay


                        ws_leaveused = ws_leaveused + IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))

                        ws_SubQuery = "SELECT COUNT(lvID) FROM Timesheet WHERE empID = " & gl_EmpID & "" & _
                                  " AND lvID = " & myrow("lvID") & _
                                  " AND lvType_syscID = " & eSysChild.HalfDay

                        ws_leavehalf = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_SubQuery)) = True, 0, clsDataStore.Access.GetSingleValue(ws_SubQuery))
                        ' Half days count 0.5 each, so 3 half days give 1.5.
                        ws_leavehalf = Math.Round((ws_leavehalf / 2), 2)

                        ws_leaveused = ws_leaveused + ws_leavehalf
                        ' For example, 3 requested days, 2 full days and 3 half days give 3 + 2 +
                        ' 1.5 = 6.5 taken. With a Total Leave of 12, Outstanding becomes 5.5, and
                        ' it goes negative when more is taken than allotted.
                        myrow.Item("Leave Taken") = ws_leaveused

                        'Calculate oustanding amount
                        myrow.Item("Outstanding") = myrow.Item("Total Leave") - ws_leaveused

                    Next
                    grdReports.DataSource = ws_DTableNew
                    Call wp_SetControlEdition()

                ' Holidays from the holiday list assigned through Employee.hlID, ordered by date.
                ' The WHERE on empID keeps only rows where that employee matched, so holiday lists
                ' not assigned to gl_EmpID drop out despite the LEFT JOINs.
                Case 31
                    'Holiday List
                    lblText.Text = "Holiday List"
                    ws_Query = "SELECT Holiday.hlName AS [Holiday List Name]," & _
                                "HolidayList.hllDate AS [Date]," & _
                                " HolidayList.hllName AS [Name]," & _
                                "Holiday.hlDescription AS [Description]" & _
                                " FROM (Holiday" & _
                                " LEFT JOIN HolidayList ON Holiday.hlID = HolidayList.hlID)" & _
                                " LEFT JOIN Employee ON HolidayList.hlID = Employee.hlID" & _
                                " WHERE empID = " & gl_EmpID & " ORDER BY hllDate"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 41
                    'Expense Summary
                    lblText.Text = "Expense Summary"
                    ' The inner query groups on every shown field plus empID, so identical expense
                    ' rows merge into one, and it filters on gl_EmpID in HAVING. The outer query
                    ' joins that result with Employee by a comma and keeps only A's columns
                    ' through A.*. With a single Employee row for gl_EmpID, the rows are
                    ' unchanged.
                    ws_Query = "SELECT A.* FROM (SELECT expDate AS [Date]," & _
                                 "empName AS [Employee Name]," & _
                                 " Project.PMName AS [Project]," & _
                                 "Work.WMName AS [Work]," & _
                                 " Task.tsName AS [Task]," & _
                                 "Subtask.stsName AS [Sub Task]," & _
                                 " expTotalAmount AS [Total Amount]," & _
                                 "expDescription AS [Notes],syscName AS [Status]" & _
                                 " FROM (((((Expense " & _
                                 " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                 " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                 " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                 " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                 " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID)" & _
                                 " LEFT JOIN sysChild ON Expense.expStatus_syscID = sysChild.syscID " & _
                                 " GROUP BY expDate,empName,PMName,WMName,tsName,stsName,expDescription, expTotalAmount, Employee.empID,syscName " & _
                                 " HAVING employee.empID = " & gl_EmpID & " ) A, Employee " & _
                                 " WHERE employee.empID = " & gl_EmpID

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 42
                    'Expense Details
                    lblText.Text = "Expense Details"
                    ' Same shape as tag 41, with one row per ExpenseDetail and its type name from
                    ' usrChild, amount and description. Identical detail lines of one expense
                    ' merge, because every selected field is a grouping column.
                    ws_Query = "SELECT A.* FROM (SELECT expDate AS [Date],empName AS [Employee Name], Project.PMName AS [Project],Work.WMName AS [Work], Task.tsName AS [Task],Subtask.stsName AS [Sub Task], usrcName AS [Expense Type], exdAmount AS [Amount], exdDescription AS [Description],expDescription AS [Notes]" & _
                               " FROM ((((((Expense LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID) " & _
                               " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID) " & _
                               " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                               " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                               " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                               " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                               " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID" & _
                               " GROUP BY expDate,empName,PMName,WMName,tsName,stsName,expDescription, usrcName, exdAmount, exdDescription, Employee.empID" & _
                               " HAVING employee.empID = " & gl_EmpID & " ) A, Employee " & _
                               " WHERE employee.empID = " & gl_EmpID

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 1003
                    'PROJECT SUMMARY - CURRENT MONTH
                    lblText.Text = "Project Summary - Current Month"
                    ws_DTable = New Data.DataTable
                    ' Lite-only report. It sums hours per project for the current month of the
                    ' current year, with no working-hours filter. Employee Name is hidden afterwards
                    ' because every row belongs to gl_EmpID.
                    ws_Query = "SELECT  Employee.empName AS [Employee Name]," & _
                               " Project.PMName AS [Project]," & _
                               " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked] " & _
                              "FROM (((TimeSheetDetail " & _
                              " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                              " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) " & _
                              " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                              " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                              " Where MONTH(tmDate)= Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") AND " & _
                              " Employee.empId = " & gl_EmpID & "" & _
                               " GROUP BY Employee.empName, Project.PMName, Employee.empId, Employee.empCostPerHr"

                    'execute query
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    grdReports.DataSource = ws_DTable


                    'Set Control Appearance
                    Call wp_SetControlEdition()

                Case 1004
                    'PROJECT SUMMARY - LAST MONTH
                    lblText.Text = "Project Summary - Last Month"
                    ws_DTable = New Data.DataTable
                    ' Previous month (12 of the previous year when run in January).
                    ws_Query = "SELECT " & _
                               "Employee.empName AS [Employee Name]," & _
                               " Project.PMName AS [Project]," & _
                               " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked] " & _
                               "FROM (((TimeSheetDetail " & _
                               " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                               " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                               " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                               " Where MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ") AND  Employee.empId = " & gl_EmpID & "" & _
                                 " GROUP BY  Employee.empName, Project.PMName, Employee.empId, Employee.empCostPerHr"

                    'execute query
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    grdReports.DataSource = ws_DTable


                    'Set Control Appearance
                    Call wp_SetControlEdition()

                Case 1005
                    'PROJECT SUMMARY - ALL
                    lblText.Text = "Project Summary - All"
                    ws_DTable = New Data.DataTable
                    ' All months for gl_EmpID: the same query as tag 1003 without the date
                    ' condition.
                    ws_Query = "SELECT  Employee.empName AS [Employee Name]," & _
                               " Project.PMName AS [Project]," & _
                               " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked] " & _
                               "FROM (((TimeSheetDetail " & _
                               " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                               " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID) " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                               " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
                               " WHERE Employee.empId = " & gl_EmpID & _
                               " GROUP BY  Employee.empName, Project.PMName, Employee.empId, Employee.empCostPerHr"

                    'execute query
                    clsDataStore.Access.FillStatement(ws_Query, ws_DTable)
                    grdReports.DataSource = ws_DTable


                    'Set Control Appearance
                    Call wp_SetControlEdition()

            End Select


        Catch ex As Exception
            ' If a failure happens before binding, the grid stays empty, because DataSource was
            ' cleared at the start.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region


#Region " CheckRights "
    ''' <summary>
    ''' Sets btnExExcel.Enabled from the export right of the current profile. A gl_ProfileID of -1
    ''' skips the check and leaves the button's Enabled state unchanged.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then

                'check for the export rights
                gp_CheckModuleRights(31, wb_Export)
                If wb_Export = False Then
                    Me.btnExExcel.Enabled = False
                ElseIf wb_Export = True Then
                    Me.btnExExcel.Enabled = True
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Set Control Edition "
    ''' <summary>
    ''' Hides helper or redundant columns by name for the report just bound, so it must run after
    ''' the bind. Tags 1 to 3 hide the id columns, Remarks and Employee; tag 4 hides only the ids;
    ''' the other listed tags hide one column each. A name missing from the bound table makes
    ''' Columns throw, which the Catch reports.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Dim key As String
        Try
            key = CType(tvMyReports.SelectedNode.Tag, String)
            Select Case key
                Case 1
                    'My Timesheet (Current month)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Remarks").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee").Hidden = True

                Case 2
                    'My Timesheet (Last month)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Remarks").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee").Hidden = True
                Case 3
                    'My Timesheet (All)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Remarks").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee").Hidden = True
                Case 4
                    'My Timesheet (Summary)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    Me.grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 5
                    'My Timesheet (Details)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee").Hidden = True
                Case 9
                    'My Timesheet (Last submitted Timesheet)
                    Me.grdReports.DisplayLayout.Bands(0).Columns("empName").Hidden = True


                Case 21
                    'Leave Details
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 22
                    'Leave Summary
                    Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True


                Case 1003
                    'Project Summary Current Month
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee Name").Hidden = True
                Case 1004
                    'Project Summary Last Month
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee Name").Hidden = True
                Case 1005
                    'Project Summary All
                    Me.grdReports.DisplayLayout.Bands(0).Columns("Employee Name").Hidden = True

            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "LITE - Fill tree"
    ''' <summary>
    ''' Builds the Lite-edition tree: the same root, time in-out group and Timesheet Details node as
    ''' the full tree, plus a Project Summary group whose children 1003 to 1005 are the Lite
    ''' project-summary reports. It builds no leave, holiday or expense branches.
    ''' </summary>
    Private Sub wp_FillLiteTree()
        Try

            Dim MainNode As New TreeNode

            MainNode = Me.tvMyReports.Nodes.Add("Main")
            MainNode.Text = "My Report View"
            MainNode.Tag = 0

            'MY TIMESHEET
            Dim MyTimesheetnode As New TreeNode
            MyTimesheetnode = MainNode.Nodes.Add("MyTimesheet")
            MyTimesheetnode.Text = "My Timesheet"
            MyTimesheetnode.Tag = 1000

            Dim TimeSheetNode As New TreeNode
            TimeSheetNode = MyTimesheetnode.Nodes.Add("Timesheet")
            TimeSheetNode.Text = "Timesheet (Time In-Out)"
            TimeSheetNode.Tag = 1001

            Dim CurrentMonth As New TreeNode
            CurrentMonth = TimeSheetNode.Nodes.Add("CurrentMonth")
            CurrentMonth.Text = "Current Month"
            CurrentMonth.Tag = 1

            Dim LastMonth As New TreeNode
            LastMonth = TimeSheetNode.Nodes.Add("LastMonth")
            LastMonth.Text = "Last Month"
            LastMonth.Tag = 2


            Dim All As New TreeNode
            All = TimeSheetNode.Nodes.Add("All")
            All.Text = "All"
            All.Tag = 3


            Dim TimesheetDetails As New TreeNode
            TimesheetDetails = MyTimesheetnode.Nodes.Add("TimesheetDetails")
            TimesheetDetails.Text = "Timesheet Details"
            TimesheetDetails.Tag = 5

            'PROJECT SUMMARY
            Dim ProjectSummary As New TreeNode
            ProjectSummary = MyTimesheetnode.Nodes.Add("ProjectSummary")
            ProjectSummary.Text = "Project Summary"
            ' Like the other grouping tags, 1002 has no case in wp_SetFilterQuery, so selecting
            ' this group keeps the last report in the grid.
            ProjectSummary.Tag = 1002

            Dim CurrentMonthProjectSummary As New TreeNode
            CurrentMonthProjectSummary = ProjectSummary.Nodes.Add("Current Month")
            CurrentMonthProjectSummary.Text = "Current Month"
            CurrentMonthProjectSummary.Tag = 1003

            Dim LastMonthProjectSummary As New TreeNode
            LastMonthProjectSummary = ProjectSummary.Nodes.Add("Last Month")
            LastMonthProjectSummary.Text = "Last Month"
            LastMonthProjectSummary.Tag = 1004

            Dim AllProjectSummary As New TreeNode
            AllProjectSummary = ProjectSummary.Nodes.Add("All")
            AllProjectSummary.Text = "All"
            AllProjectSummary.Tag = 1005


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
