' Shows a fixed tree of Time Tracker reports and, when a report node is selected, builds a SQL
' query for it, loads the result into grdMyReports and can export that grid to an .xls file that
' is then opened. Loading the form fills the tree and sets the export button from rights.
' Selecting a node runs wp_SetFilterQuery, which hands report tags 1 to 8 to wp_SQLQuery. Node Tag
' values are the shared key: 0 for the root, 1000 and 2000 for the two groups, and 1 to 8 for
' reports. The time sheet reports are limited to the employee in gl_EmpID.
Imports System.ComponentModel

Public Class frmMyReports
    Implements ITransaction
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the SQL text built by wp_SQLQuery for the selected report; wp_SetFilterQuery resets it
    ''' to an empty string before each selection.
    ''' </summary>
    Private ls_Query As String
    Private ls_Selection As String
    ''' <summary>
    ''' Decides whether btnExport is enabled in wp_CheckRightsOnLoad; as a Boolean field it starts
    ''' as False.
    ''' </summary>
    Private wb_Export As Boolean


    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    ''' <summary>
    ''' Builds the report tree under tvMyReports. Nodes are appended without clearing, so a second
    ''' call adds a second copy of the whole tree. The Text of each report leaf later becomes
    ''' lblText and part of the exported file name.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim tvMain As New TreeNode
            Dim ltvChild1 As New TreeNode
            Dim ltvChild11 As New TreeNode
            Dim ltvChild111 As New TreeNode
            Dim ltvChild1111 As New TreeNode
            Dim ltvChild12 As New TreeNode
            Dim ltvChild2 As New TreeNode
            Dim ltvChild3 As New TreeNode
            Dim ltvChild31 As New TreeNode
            Dim ltvChild32 As New TreeNode
            Dim ltvChild33 As New TreeNode
            ' The string given to Add becomes the node's initial Text and is overwritten on the
            ' next line; Tag carries the number that wp_SetFilterQuery, wp_SQLQuery and
            ' wp_ExecelExports switch on.
            tvMain = tvMyReports.Nodes.Add("Main")
            tvMain.Text = "Time Tracker"
            tvMain.Tag = 0
            ' Group nodes use 1000 and 2000 so the export's check for 1000 and above can tell them
            ' apart from report leaves.
            ltvChild1 = tvMain.Nodes.Add("Master")
            ltvChild1.Text = "Masters"
            ltvChild1.Tag = 1000
            ltvChild11 = ltvChild1.Nodes.Add("Project")
            ltvChild11.Text = "Project"
            ltvChild11.Tag = 1
            ltvChild1111 = ltvChild1.Nodes.Add("Work")
            ltvChild1111.Text = "Work"
            ltvChild1111.Tag = 2
            ltvChild12 = ltvChild1.Nodes.Add("Task")
            ltvChild12.Text = "Task"
            ltvChild12.Tag = 3
            ltvChild111 = ltvChild1.Nodes.Add("SubTask")
            ltvChild111.Text = "SubTask"
            ltvChild111.Tag = 4
            ltvChild2 = tvMain.Nodes.Add("TimeSheet")
            ltvChild2.Text = "Time Sheet"
            ltvChild2.Tag = 2000
            ltvChild3 = ltvChild2.Nodes.Add("TimeSheetDetails")
            ltvChild3.Text = "Time Sheet Details"
            ltvChild3.Tag = 5
            ltvChild31 = ltvChild2.Nodes.Add("ProjectSummaryCost")
            ltvChild31.Text = "Project Summary Cost"
            ltvChild31.Tag = 6
            ltvChild32 = ltvChild2.Nodes.Add("TaskSummary")
            ltvChild32.Text = "Task Summary Cost"
            ltvChild32.Tag = 7
            ltvChild33 = ltvChild2.Nodes.Add("TaskSubTaskSummary")
            ltvChild33.Text = "Task SubTask Summary Cost"
            ltvChild33.Tag = 8

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try    
    End Sub


    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
       
    End Sub

    ''' <summary>
    ''' Runs on every tree selection. Both strings are reset first, and only tags 1 to 8 lead to a
    ''' query; for the root or a group node the grid and lblText keep whatever the previous report
    ''' loaded.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Try
            ls_Query = ""
            ls_Selection = ""
            Dim lstag As String
            ' Tag holds an Integer and is read into a String, so the Case values compare after
            ' numeric conversion: "5" matches Case (5).
            lstag = tvMyReports.SelectedNode.Tag
            Select Case (lstag)
                Case (1) 'Project
                    wp_SQLQuery()
                Case (2) 'Work
                    wp_SQLQuery()
                Case (3) 'Task
                    wp_SQLQuery()
                Case (4) 'SubTask
                    wp_SQLQuery()
                Case (5) 'Timesheet Details
                    wp_SQLQuery()
                Case (6) 'Project Summary Cost
                    wp_SQLQuery()
                Case (7) 'Task Summary Cost
                    wp_SQLQuery()
                Case (8) 'TaskSubTask Summary Cost
                    wp_SQLQuery()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " wp_SetFilterQuery()")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected node's Tag again, sets the grid caption, builds the SQL for that report
    ''' and binds the result of clsDataStore.Access.FillStatement to grdMyReports. The Tag read sits
    ''' outside the Try, so an exception there is caught by wp_SetFilterQuery instead.
    ''' </summary>
    Private Sub wp_SQLQuery()
        Dim ltag As String
        ltag = tvMyReports.SelectedNode.Tag
        Try
            Select Case ltag
                Case 1
                    grdMyReports.Text = "Project"
                    ls_Query = " SELECT Project.PMName AS Project, Project.PMDescription AS Description " & _
                               " FROM Project" & _
                               " Order by PMID"
                Case 2
                    grdMyReports.Text = "Work"
                    ' The LEFT JOIN keeps work items whose PMId has no matching project; their
                    ' Project column comes back empty.
                    ls_Query = " SELECT ProjectWork.WMName AS [Work Name], Project.PMName AS Project, " & _
                                " ProjectWork.WMDescription AS [Description]" & _
                                " FROM ProjectWork LEFT JOIN Project ON ProjectWork.PMId = Project.PMID " & _
                                " ORDER BY WMID"
                Case 3
                    grdMyReports.Text = "Task"
                    ls_Query = " SELECT Task.tsName AS Task, Task.tsDescription AS Description " & _
                               " FROM Task" & _
                               " Order by TSID "
                Case 4
                    grdMyReports.Text = "SubTask"
                    ls_Query = " SELECT SubTask.stsName AS Subtask, Task.tsName AS Task, " & _
                               " SubTask.stsDescription AS Description" & _
                               " FROM SubTask LEFT JOIN Task ON SubTask.tsID = Task.tsID" & _
                               " ORDER BY StsID"
                Case 5
                    grdMyReports.Text = "Time Sheet Details"
                    ' Hours come from the stored from and to times rather than a stored hour
                    ' count: the minute difference divided by 60. For example, from 09:00 to 10:30
                    ' is 90 minutes, which gives 1.5 hours. Each LEFT JOIN keeps entries whose
                    ' project, work, task or subtask is missing, and the WHERE clause limits rows
                    ' to gl_EmpID.
                    ls_Query = " SELECT TimeSheet.TmsDate AS [Date],Project.PMName AS [Project Name]," & _
                               "ProjectWork.WMName AS [Work], Task.tsName AS [Task Name], SubTask.stsName AS [SubTask Name]," & _
                               ClsFieldParser.FormatTimeField("TimeSheet.TmsFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [From Time], " & _
                               ClsFieldParser.FormatTimeField("TimeSheet.TmsToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [To Time], " & _
                               ClsFieldParser.ConvertToNumber(ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60", 18, 2) & _
                               " AS [Total No of Hrs] FROM (((TimeSheet LEFT JOIN Project ON TimeSheet.PMID = Project.PMID) " & _
                               " LEFT JOIN ProjectWork ON TimeSheet.WMID = ProjectWork.WMID) " & _
                               " LEFT JOIN Task ON TimeSheet.tsID = Task.tsID) " & _
                               " LEFT JOIN SubTask ON TimeSheet.stsID = SubTask.stsID" & _
                               " WHERE TimeSheet.empID = " & gl_EmpID

                Case 6
                    grdMyReports.Text = "Project Summary Cost"
                    ' The inner query A sums hours per project for gl_EmpID and groups by empID as
                    ' well, so it can join Employee. The outer query multiplies those hours by
                    ' empPerHour for Cost and by empBillPerHour for Bill Amount; for example, 1.5
                    ' hours at 40 per hour gives a Cost of 60. The INNER JOIN drops time entries
                    ' that have no matching project.
                    ls_Query = " SELECT  [Project Name],[Hours Worked], " & _
                               ClsFieldParser.ConvertToNumber("([Hours Worked] *  Employee.empPerHour)", 18, 2) & " As Cost," & _
                                ClsFieldParser.ConvertToNumber("([Hours Worked] *  Employee.empBillPerHour)", 18, 2) & _
                               " as [Bill Amount] " & _
                               " FROM (SELECT Project.PMName AS [Project Name], " & _
                               ClsFieldParser.ConvertToNumber("SUM(" & _
                                ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60)", 18, 2) & _
                                " AS [Hours Worked], TimeSheet.empID " & _
                               " FROM TimeSheet INNER JOIN Project ON TimeSheet.PMID = Project.PMID Where TimeSheet.empID = " & gl_EmpID & _
                               " GROUP BY Project.PMName,Timesheet.EmpID) " & _
                               " A  INNER JOIN Employee ON A.empID=Employee.empID "
                Case 7
                    grdMyReports.Text = "Task Summary Cost"
                    ' Same two-level shape as the project summary, grouped by task name instead;
                    ' entries with no matching task are left out.
                    ls_Query = " SELECT [Task Name],[Hours Worked]," & _
                               ClsFieldParser.ConvertToNumber("([Hours Worked] *  Employee.empPerHour)", 18, 2) & " As Cost," & _
                               ClsFieldParser.ConvertToNumber("([Hours Worked] *  Employee.empBillPerHour)", 18, 2) & _
                               " as [Bill Amount] FROM (SELECT Task.tsName AS [Task Name]," & _
                               ClsFieldParser.ConvertToNumber("SUM(" & _
                               ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60)", 18, 2) & " AS [Hours Worked] , TimeSheet.empID " & _
                               " FROM TimeSheet INNER JOIN Task ON TimeSheet.tsID = Task.tsID " & _
                               " Where TimeSheet.empID = " & gl_EmpID & _
                               " GROUP BY Task.tsName,Timesheet.EmpID) A" & _
                               " INNER JOIN Employee ON A.empID=Employee.empID"
                Case 8
                    grdMyReports.Text = "Task SubTask Summary Cost"
                    ' Unlike the other summaries, this one sums the stored TmsNoOfHours column
                    ' instead of computing hours from the times. Grouping includes both Employee
                    ' rates so they can be used next to the aggregate. The LEFT JOINs keep entries
                    ' without a task or subtask, which form groups with empty names.
                    ls_Query = "SELECT Task.tsName AS [Task Name], SubTask.stsName AS [Sub Task Name], Sum(TimeSheet.TmsNoOfHours) AS [Hours Worked]," & _
                                ClsFieldParser.ConvertToNumber("Sum(TimeSheet.TmsNoOfHours)* Employee.empPerHour", 18, 2) & " AS [Cost]," & _
                                ClsFieldParser.ConvertToNumber("Sum(TimeSheet.TmsNoOfHours)* Employee.empBillPerHour", 18, 2) & _
                               " AS [Bill Amount] FROM ((TimeSheet LEFT JOIN Task ON TimeSheet.tsID = Task.tsID)" & _
                               " LEFT JOIN Employee ON TimeSheet.empId = Employee.empId) LEFT JOIN SubTask ON" & _
                               " TimeSheet.stsID = SubTask.stsID WHERE TimeSheet.empID= " & gl_EmpID & _
                               " GROUP BY Task.tsName, SubTask.stsName, Employee.empPerHour,Employee.empBillPerHour "
            End Select

            ' Reached only for tags 1 to 8, each of which sets ls_Query above. lblText changes
            ' only after the grid binds, so a failed query leaves the previous label in place.
            grdMyReports.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            lblText.Text = tvMyReports.SelectedNode.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_SQLQuery()")
        End Try
    End Sub

    'Opens the document in Excel format
    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try
            Dim ProcOpenXLS As New Process
            Dim si As New ProcessStartInfo

            si.FileName = File
            ' With UseShellExecute, the .xls path opens in whatever application Windows associates
            ' with that extension.
            si.UseShellExecute = True
            si.WindowStyle = ProcessWindowStyle.Maximized
            ProcOpenXLS.StartInfo = si
            ProcOpenXLS.Start()

            ' Disposing the Process object only releases its handle; the launched application
            ' keeps running.
            ProcOpenXLS.Dispose()
            si = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_OpenExcelDocument()")
        End Try


    End Sub

    ''' <summary>
    ''' Writes the grid of the currently selected report to a time-stamped .xls file and opens it.
    ''' </summary>
    Private Sub wp_ExecelExports()
        Try
            ' The root (Tag 0) and the group nodes (Tag 1000 and above) are excluded. An empty grid produces no file.
            If tvMyReports.SelectedNode.Tag = 0 Or tvMyReports.SelectedNode.Tag >= 1000 Or grdMyReports.Rows.Count = 0 Then
                Exit Sub
            End If
            ' The wait cursor is set only after the early exit, so that path never has to restore
            ' it; both the success path and the handler set it back.
            Me.Cursor = Cursors.WaitCursor
            Dim Dateval, FileDir, FileName, Fullpath, timeval As String
            Dateval = Date.Now.ToShortDateString
            timeval = Date.Now.ToLongTimeString
            FileName = tvMyReports.SelectedNode.Text
            ' Slashes from the short date and colons from the long time become underscores because
            ' Windows file names cannot contain them; for example, a time of 10:05:30 becomes
            ' 10_05_30. Any other separators the culture uses are kept as they are.
            Dateval = Dateval.Replace("/", "_")
            timeval = timeval.Replace(":", "_")
            FileDir = "C:\Temp\TimeTracker\My Report"

            ' CreateDirectory also creates any missing parent folders, so the full export path
            ' exists even on a first run.
            If Not System.IO.Directory.Exists(FileDir) Then
                System.IO.Directory.CreateDirectory(FileDir)
            End If
            ' For example, exporting Task Summary Cost at 10:05:30 gives TimeTracker_Task Summary
            ' Cost_<date>_10_05_30.xls in that folder. Because the seconds are part of the name,
            ' repeated exports only collide when they happen within the same second.
            Fullpath = FileDir & "\TimeTracker_" & FileName & "_" & Dateval & "_" & timeval & ".xls"
            excelReport.Export(grdMyReports, Fullpath)
            MsgBox("Data exported to Excel ! Filename: " & Fullpath, MsgBoxStyle.Information, "Export Report")
            ' MsgBox blocks, so the file opens only after the user dismisses the message.
            wp_OpenExcelDocument(Fullpath)
            Dateval = Nothing
            timeval = Nothing
            Fullpath = Nothing
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' When gl_ProfileID is -1, the button keeps its designer state; for any other profile, its
    ''' Enabled setting follows wb_Export.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                If wb_Export = False Then
                    btnExport.Enabled = False
                ElseIf wb_Export = True Then
                    btnExport.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmMyReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The tree is built before the rights check runs; the check only touches btnExport.
            wp_Fill()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmMyReports_Load()")
        End Try
    End Sub

    Private Sub frmMyReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the reference kept in objfrmMyReports when this form closes.
            objfrmMyReports = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmMyReports_Closing()")
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            wp_ExecelExports()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tvMyReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyReports.AfterSelect
        ' The cursor is set outside the Try and restored after it; because wp_SetFilterQuery
        ' handles its own exceptions, the restore is reached in normal flow.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tvMyReports_AfterSelect()")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
