' Lists report types in a tree and runs the SQL query a selected node picks, binding the rows to a
' grid that can be saved as an .xls file and opened. On load, wp_SetControlEdition builds one of
' two trees depending on lg_Edition, and wp_CheckRightsOnLoad then sets whether the export button
' is enabled. Each report node's Tag holds a number from 1 to 13 that wp_SQLQuery matches to a
' query. Group nodes carry 0, 1000, 2000 or 3000, which match no case, so selecting them runs
' nothing. The query goes through ls_Query, and clsDataStore.Access.FillStatement supplies the
' grid's data source.
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.IO

Public Class frmReports
    Implements IMaster

    ''' <summary>
    ''' SQL text for the selected report. wp_SQLQuery builds it, and wp_SetFilterQuery empties it
    ''' before each new selection.
    ''' </summary>
    Private ls_Query As String
    Private ls_Selection As String
    ''' <summary>
    ''' Read by wp_CheckRightsOnLoad to decide whether the export button is enabled.
    ''' </summary>
    Private wb_Export As Boolean

    ''' <summary>
    ''' IMaster members that this form leaves empty, so none of them changes anything here;
    ''' wf_Isvalid returns the Boolean default, False.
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


    ''' <summary>
    ''' The tree must be built before the rights check, and any exception from either step is shown
    ''' in a message box instead of stopping the form from loading.
    ''' </summary>
    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_SetControlEdition()
            wp_CheckRightsOnLoad()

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

    Private Sub tvReports_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect
        ' The cursor is reset after the Try block, and wp_SetFilterQuery catches its own errors,
        ' so the wait cursor is cleared whether or not the query succeeds.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim ls_CurrentDate, ls_CurrentTime, ls_Export, ls_FilePath, Title As String
        Try

            ' Nothing is exported when the top "Time Tracker" node (Tag 0) is selected or the grid
            ' has no rows.
            If tvReports.SelectedNode.Tag = 0 Or grdReports.Rows.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            ls_CurrentDate = Date.Now.ToShortDateString
            ls_CurrentTime = Date.Now.ToLongTimeString
            Title = tvReports.SelectedNode.Text

            ' Short dates and long times can contain "/" and ":", and Windows file names cannot,
            ' so both become "_". A node titled "Task" therefore gives a file of the form
            ' C:\Temp\TimeTracker\TimeTrackerTask_<date>_<time>.xls. Because the time goes down to
            ' seconds, files from separate exports normally get different names.
            ls_CurrentDate = ls_CurrentDate.Replace("/", "_")
            ls_CurrentTime = ls_CurrentTime.Replace(":", "_")

            ls_FilePath = "C:\Temp\TimeTracker"
            ' CreateDirectory makes any missing parent folders, so the export also works on a
            ' machine without C:\Temp.
            If Not Directory.Exists(ls_FilePath) Then
                Directory.CreateDirectory(ls_FilePath)
            End If
            ls_Export = ls_FilePath & "\TimeTracker" & Title & "_" & ls_CurrentDate & "_" & ls_CurrentTime & ".xls"

            ' The Infragistics Excel exporter writes the grid's current rows and columns to the
            ' file, so columns hidden by wp_ReportDisplayField follow the grid's own layout.
            excelReport.Export(grdReports, ls_Export)
            MsgBox("Data exported to Excel ! Filename: " & ls_Export, MsgBoxStyle.Information, "Export Report")

            wp_OpenExcelDocument(ls_Export)

            ls_CurrentDate = Nothing
            ls_CurrentTime = Nothing
            ls_Export = Nothing
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' Resets the cursor here too, because an exception skips the reset at the end of the
            ' Try block.
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears objfrmReports so that this shared reference no longer points at a form that
            ' is closing.
            objfrmReports = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the query state, then hands report Tags 1 to 13 to wp_SQLQuery. Any other Tag, such
    ''' as a group node's 1000, matches no case, so the grid keeps the rows it already shows.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Dim FullPath As String
        Try
            ls_Query = ""
            ls_Selection = ""
            ' Tag holds an Integer, so it is converted to a String here and compared against the
            ' numeric case labels below.
            FullPath = tvReports.SelectedNode.Tag
            Select Case FullPath
                Case 1
                    wp_SQLQuery()
                Case 2
                    wp_SQLQuery()
                Case 3
                    wp_SQLQuery()
                Case 4
                    wp_SQLQuery()
                Case 5
                    wp_SQLQuery()
                Case 6
                    wp_SQLQuery()
                Case 7
                    wp_SQLQuery()
                Case 8
                    wp_SQLQuery()
                Case 9
                    wp_SQLQuery()
                Case 10
                    wp_SQLQuery()
                Case 11
                    wp_SQLQuery()
                Case 12
                    wp_SQLQuery()
                Case 13
                    wp_SQLQuery()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_SQLQuery()
        ' Reads the selected node's Tag again, independently of the caller, to choose the query.
        Dim FullPath As String = tvReports.SelectedNode.Tag
        Try
            Select Case FullPath
                Case 1
                    grdReports.Text = "Parameter"
                    ' Every report uses AS aliases, and those alias texts become the grid column
                    ' captions and the exported headers.
                    ls_Query = " SELECT usrParent.usrpName AS Type , usrChild.usrcName AS Name" & _
                                    " FROM usrChild  LEFT JOIN usrParent ON usrChild.usrpID = usrParent.usrpID ORDER BY usrpName"
                Case 2
                    grdReports.Text = "Project"
                    ls_Query = " SELECT Project.PMName AS [Project Name], Project.PMDescription AS Description, Employee.empName AS [Project Manager] " & _
                                    "FROM Project LEFT JOIN Employee ON Project.empID = Employee.empId"
                Case 3
                    grdReports.Text = "Work"
                    ls_Query = "SELECT ProjectWork.WMName AS [Work Name], Project.PMName AS [Project Name] ," & _
                                " usrChild.usrcName AS [Work Type], ProjectWork.WMDescription AS Description" & _
                                " FROM (ProjectWork LEFT JOIN Project ON ProjectWork.PMId = Project.PMID) LEFT JOIN usrChild ON ProjectWork.WMType_usrcID = usrChild.usrcID"
                Case 4
                    grdReports.Text = "Task"
                    ls_Query = "SELECT Task.tsName AS [Task Name], Task.tsDescription AS [Description] FROM Task "
                Case 5
                    grdReports.Text = "Sub Task"
                    ls_Query = "SELECT SubTask.stsName AS [SubTask Name], Task.tsName AS [Task Name], SubTask.stsDescription AS [Description]" & _
                                " FROM Task INNER JOIN SubTask ON Task.tsID = SubTask.tsID "
                Case 6
                    grdReports.Text = "Employee"
                    ls_Query = " SELECT Employee.empName AS [Employee Name], Employee.empAddress AS Address, " & _
                                " Employee.empTelNo AS [Telephone No], Employee.empMobileNo AS [Mobile No], " & _
                                " Employee.empEmail AS [Email ID], Designation.dsgName AS Designation, " & _
                                " Employee.empJoinDate AS [Join Date], Employee.empLeaveDate AS [Leave Date]," & _
                                " usrChild.usrcName AS [Leave Reason], Employee.empRemarks AS Remarks" & _
                                " FROM (Employee LEFT JOIN Designation ON Employee.dsgID = Designation.dsgID) LEFT JOIN usrChild ON Employee.empReason_usrcID = usrChild.usrcID ORDER BY empname"
                Case 7
                    grdReports.Text = "Time Sheet Details"
                    ' Hours per row are the minute difference between TmsFromTime and TmsToTime,
                    ' made numeric with precision 18 and scale 2, divided by 60 and made numeric
                    ' again. For example, 90 minutes gives 1.50. The LEFT JOINs keep time sheet
                    ' rows that lack a project, task, subtask or employee.
                    ls_Query = " SELECT Employee.empName AS Employee,TimeSheet.TmsDate AS [Date], Project.PMName AS [Project Name], Task.tsName AS [Task Name], " & _
                                " SubTask.stsName AS [SubTask Name]," & ClsFieldParser.FormatTimeField("TimeSheet.TmsFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [From Time]," & _
                                ClsFieldParser.FormatTimeField("TimeSheet.TmsToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [To Time], " & _
                                ClsFieldParser.ConvertToNumber(ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) + "/60", 18, 2) & " AS [Total No of Hrs]" & _
                                " FROM ((((TimeSheet LEFT JOIN Project ON TimeSheet.PMID = Project.PMID) LEFT JOIN ProjectWork ON TimeSheet.WMID = ProjectWork.WMID) " & _
                                " LEFT JOIN Task ON TimeSheet.tsID = Task.tsID) " & _
                                " LEFT JOIN SubTask ON TimeSheet.stsID = SubTask.stsID) LEFT JOIN Employee ON TimeSheet.empId = Employee.empId"
                    ' Binding here first gives the grid the columns that wp_ReportDisplayField
                    ' looks up by alias to hide.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ls_Query)
                    wp_ReportDisplayField(7)
                Case 8
                    grdReports.Text = "Project Summary Cost"
                    ' The query totals hours per project across all time sheet rows and prices
                    ' each row at the per-hour rate of the employee who logged it. For example,
                    ' 450 minutes become 7.50 hours, and at a rate of 20 the cost is 150.00.
                    ls_Query = " SELECT Project.PMName AS [Project Name]," & ClsFieldParser.ConvertToNumber("SUM(" & ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60)", 18, 2) & " AS [Hours Worked]," & ClsFieldParser.ConvertToNumber("SUM((" & ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60) * Employee.empPerHour)", 18, 2) & " As Cost FROM (TimeSheet INNER JOIN Project ON TimeSheet.PMID = Project.PMID) LEFT JOIN Employee ON TimeSheet.empId = Employee.empId GROUP BY Project.PMName"
                Case 9
                    grdReports.Text = " Task Summary Cost "
                    ' Same hour and cost arithmetic as the project summary, grouped by task name.
                    ' The INNER JOIN drops time sheet rows with no matching task. Through the LEFT
                    ' JOIN, a row with no employee has a null rate, and that row adds nothing to
                    ' the cost sum.
                    ls_Query = " SELECT Task.tsName AS [Task Name], " & ClsFieldParser.ConvertToNumber("SUM(" & ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60)", 18, 2) & " AS [Hours Worked], " & ClsFieldParser.ConvertToNumber("SUM((" & ClsFieldParser.ConvertToNumber(ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.minute, "TimeSheet.TmsFromTime", "TimeSheet.TmsToTime"), 18, 2) & "/60) * Employee.empPerHour)", 18, 2) & " As Cost " & _
                                " FROM (TimeSheet INNER JOIN Task ON TimeSheet.tsID = Task.tsID) LEFT JOIN Employee ON TimeSheet.empId = Employee.empId GROUP BY Task.tsName"
                Case 10
                    grdReports.Text = "Task SubTask Summary Cost"
                    ' Uses the stored TmsNoOfHours instead of the From/To time difference.
                    ' Grouping by empPerHour and empId makes each rate multiply only its own hour
                    ' sum, so 3 hours at a rate of 20 gives 60.00. The HAVING clause keeps only
                    ' the employee whose ID is in gl_EmpID.
                    ls_Query = " SELECT Task.tsName AS [Task Name], SubTask.stsName AS [Sub Task Name],  Sum(TimeSheet.TmsNoOfHours) AS [Hours Worked], " & ClsFieldParser.ConvertToNumber("sum(TimeSheet.TmsNoOfHours)*Employee.empPerHour", 18, 2) & " AS [Total Cost] " & _
                                " FROM ((TimeSheet LEFT JOIN Task ON TimeSheet.tsID = Task.tsID) LEFT JOIN Employee ON TimeSheet.empId = Employee.empId)  LEFT JOIN SubTask ON TimeSheet.stsID = SubTask.stsID" & _
                                " GROUP BY Task.tsName, SubTask.stsName, Employee.empPerHour,Employee.empId " & _
                                " HAVING Employee.empId = " & gl_EmpID
                Case 11
                    ' Each date shows its earliest From time and latest To time. The filter
                    ' compares the month and the year, so only the current month is included.
                    ls_Query = "SELECT DISTINCT tmsdate AS [Date]," & ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out] FROM ( SELECT  tmsdate,MIN(TmsFromTime) AS FT,MAX(TmsToTime) AS TT" & _
                               "  FROM TimeSheet  GROUP BY tmsdate ) WHERE MONTH(tmsDate)=Month(DATE()) AND YEAR(tmsDate)=Year(DATE())"
                Case 12
                    ' DATEADD with -1 month gives the previous month, which wraps from January to
                    ' December. As in the current-month case, the year is also compared.
                    ls_Query = "SELECT DISTINCT tmsdate AS [Date]," & ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out] FROM ( SELECT  tmsdate,MIN(TmsFromTime) AS FT,MAX(TmsToTime) AS TT" & _
                               "  FROM TimeSheet  GROUP BY tmsdate ) WHERE MONTH(tmsDate)=Month(DATEADD('m',-1,DATE())) AND YEAR(tmsDate)=Year(DATEADD('m',-1,DATE()))"
                Case 13
                    ' Same per-date earliest-in and latest-out rows as the monthly reports, but
                    ' with no date filter, so every date in TimeSheet is listed.
                    ls_Query = "SELECT DISTINCT tmsdate AS [Date]," & ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out] FROM ( SELECT  tmsdate,MIN(TmsFromTime) AS FT,MAX(TmsToTime) AS TT" & _
                               "  FROM TimeSheet  GROUP BY tmsdate)"
            End Select
            ' Runs whichever query the case set and shows the node's text as the report heading
            ' above the grid.
            grdReports.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            lblText.Text = tvReports.SelectedNode.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try
            Dim xlProcess As New System.Diagnostics.Process
            Dim xlStartInfo As New System.Diagnostics.ProcessStartInfo

            ' With UseShellExecute set to True, Windows opens the file in the program registered
            ' for .xls instead of starting it as an executable.
            xlStartInfo.FileName = File
            xlStartInfo.UseShellExecute = True
            xlStartInfo.WindowStyle = ProcessWindowStyle.Maximized

            xlProcess.StartInfo = xlStartInfo
            xlProcess.Start()

            ' Dispose frees only this Process object, and the spreadsheet program that was started
            ' keeps running.
            xlProcess.Dispose()
            xlStartInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_SetControlEdition()
        Try
            ' When lg_Edition is 6, a smaller tree is built: Task, SubTask, time sheet details and
            ' the Time In & Out entries. Every other value gets the full tree of master lists and
            ' cost summaries, which has no Time In & Out group.
            Select Case lg_Edition
                Case 6
                    wp_FillTRMYedition()
                Case Else
                    wp_FillTRMain()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillTRMYedition()
        Try
            Dim tvMain As New TreeNode

            ' Nodes.Add returns the node it creates, and that node is then given its display text
            ' and the Tag that wp_SQLQuery matches.
            tvMain = tvReports.Nodes.Add("Main")
            tvMain.Text = "Time Tracker"
            tvMain.Tag = 0

            Dim tvMaster As New TreeNode
            tvMaster = tvMain.Nodes.Add("Masters")
            tvMaster.Text = "Master"
            tvMaster.Tag = 1000

            Dim tvMTask As New TreeNode
            tvMTask = tvMaster.Nodes.Add("Tasks")
            tvMTask.Text = "Task"
            tvMTask.Tag = 4

            Dim tvMSubTask As New TreeNode
            tvMSubTask = tvMaster.Nodes.Add("SubTasks")
            tvMSubTask.Text = "SubTask"
            tvMSubTask.Tag = 5

            Dim tvTS As New TreeNode
            tvTS = tvMain.Nodes.Add("TimeSheet")
            tvTS.Text = "Time Sheet"
            tvTS.Tag = 2000

            Dim tvTSD As New TreeNode
            tvTSD = tvTS.Nodes.Add("TimeSheetDetails")
            tvTSD.Text = "Time Sheet Details"
            tvTSD.Tag = 7

            Dim tvTimeInOut As New TreeNode
            ' Reuses the tvMaster variable for the new "Time In & Out" group, so the three entries
            ' below are added under this group and not under "Master".
            tvMaster = tvMain.Nodes.Add("Time In & Out")
            tvMaster.Text = "Time In & Out"
            tvMaster.Tag = 3000

            Dim tvTimeInOutCurrent As New TreeNode
            ' tvMTask and tvMSubTask are reused the same way. Their Tags, 11, 12 and 13, select
            ' the current-month, last-month and all-dates reports.
            tvMTask = tvMaster.Nodes.Add("Current Month")
            tvMTask.Text = "Current Month"
            tvMTask.Tag = 11

            Dim tvTimeInOutLastMonth As New TreeNode
            tvMSubTask = tvMaster.Nodes.Add("Last Month")
            tvMSubTask.Text = "Last Month"
            tvMSubTask.Tag = 12

            Dim tvTimeInOutAll As New TreeNode
            tvMSubTask = tvMaster.Nodes.Add("All")
            tvMSubTask.Text = "All"
            tvMSubTask.Tag = 13
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillTRMain()
        Try
            Dim tvMain As New TreeNode

            ' Builds the same root and group nodes as the smaller tree, with Tags 0, 1000 and
            ' 2000, so the export check and the query dispatch work the same way for both trees.
            tvMain = tvReports.Nodes.Add("Main")
            tvMain.Text = "Time Tracker"
            tvMain.Tag = 0

            Dim tvMaster As New TreeNode
            tvMaster = tvMain.Nodes.Add("Masters")
            tvMaster.Text = "Master"
            tvMaster.Tag = 1000

            Dim tvMParameter As New TreeNode
            tvMParameter = tvMaster.Nodes.Add("Parameters")
            tvMParameter.Text = "Parameter"
            tvMParameter.Tag = 1

            Dim tvMProject As New TreeNode
            tvMProject = tvMaster.Nodes.Add("Projects")
            tvMProject.Text = "Project"
            tvMProject.Tag = 2

            Dim tvMWork As New TreeNode
            tvMWork = tvMaster.Nodes.Add("Works")
            tvMWork.Text = "Work"
            tvMWork.Tag = 3

            Dim tvMTask As New TreeNode
            tvMTask = tvMaster.Nodes.Add("Tasks")
            tvMTask.Text = "Task"
            tvMTask.Tag = 4

            Dim tvMSubTask As New TreeNode
            tvMSubTask = tvMaster.Nodes.Add("SubTasks")
            tvMSubTask.Text = "SubTask"
            tvMSubTask.Tag = 5

            Dim tvMEmployee As New TreeNode
            tvMEmployee = tvMaster.Nodes.Add("Employee")
            tvMEmployee.Text = "Employee"
            tvMEmployee.Tag = 6

            Dim tvTS As New TreeNode
            tvTS = tvMain.Nodes.Add("TimeSheet")
            tvTS.Text = "Time Sheet"
            tvTS.Tag = 2000

            Dim tvTSD As New TreeNode
            tvTSD = tvTS.Nodes.Add("TimeSheetDetails")
            tvTSD.Text = "Time Sheet Details"
            tvTSD.Tag = 7

            ' The three cost summaries use Tags 8, 9 and 10, and only this tree contains them.
            Dim tvTSProjectSummaryCost As New TreeNode
            tvTSProjectSummaryCost = tvTS.Nodes.Add("ProjectSummaryCost")
            tvTSProjectSummaryCost.Text = "Project Summary Cost"
            tvTSProjectSummaryCost.Tag = 8

            Dim tvTSTaskSummary As New TreeNode
            tvTSTaskSummary = tvTS.Nodes.Add("TaskSummary")
            tvTSTaskSummary.Text = "Task Summary Cost"
            tvTSTaskSummary.Tag = 9

            Dim tvTSTaskSubTaskSummary As New TreeNode
            tvTSTaskSubTaskSummary = tvTS.Nodes.Add("TaskSubTaskSummary")
            tvTSTaskSubTaskSummary.Text = "Task SubTask Summary Cost"
            tvTSTaskSubTaskSummary.Tag = 10

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hides columns after a report is bound. Only report 7 under lg_Edition 6 changes anything,
    ''' and there the Employee and Project Name columns are hidden. The names must match the AS
    ''' aliases in the report 7 query, because an unknown key makes the column lookup throw, and the
    ''' Catch then shows that error.
    ''' </summary>
    Private Sub wp_ReportDisplayField(ByVal i As Integer)
        Try
            Select Case lg_Edition
                Case 6
                    Select Case i
                        Case 7
                            grdReports.DisplayLayout.Bands(0).Columns("Employee").Hidden = True
                            grdReports.DisplayLayout.Bands(0).Columns("Project Name").Hidden = True
                            grdReports.DisplayLayout.Bands(0).Columns("Project Name").Hidden = True
                    End Select
                Case 7
                    Select Case i
                        Case 7
                    End Select
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' When gl_ProfileID is -1, the button keeps the state set in the designer. For any
            ' other profile, wb_Export decides whether the button is enabled.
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
End Class
