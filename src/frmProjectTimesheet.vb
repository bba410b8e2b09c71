' Shows one employee's timesheet entries in a day view and per-project and per-task hour
' summaries, and bolds the days in the month view that have entries. Loading the form builds a
' tree of employees and projects. Selecting an employee node rebuilds the day table and the
' summary tables, stores the employee id, bolds that month's days and loads the chosen day.
' Clicking a day in the month view reloads the same tables for that day, and scrolling the month
' view re-bolds the new month. The day-loading methods fill odt_DayTable first, and both summary
' methods total its rows that are not marked deleted.
Imports Infragistics.Win.UltraWinSchedule

Public Class frmProjectTimesheet
    Implements ITransaction

#Region " Parameter Variable Declaration "
    ''' <summary>
    ''' Id of the employee whose timesheet is shown; it is set only when an employee node is
    ''' selected and is built into every timesheet query.
    ''' </summary>
    Private wl_EmpId As Long
    Private wl_Year As Long
    Private wi_Month As Integer
#End Region


#Region "Local Variable Declaration "
    ''' <summary>
    ''' Detail rows for the shown day; the appointments, the total hours and both summary grids are
    ''' all derived from it, and it stays Nothing until the first employee is selected.
    ''' </summary>
    Private odt_DayTable As DataTable
    Private odt_ProSummary As DataTable
    Private odt_TaskSummary As DataTable
    Private wl_StaticID As Long
    Private OAppointment As Appointment
#End Region


    ''' <summary>
    ''' Decides where wp_RetrieveToday reads its date from; it defaults to FromTimeSheet, which uses
    ''' this form's own month view.
    ''' </summary>
    Friend Property LoadForm As LoadType = LoadType.FromTimeSheet
    Friend Enum LoadType
        FromTimeSheet = 1
        FromMonthView = 2
    End Enum

#Region "DefaultLogicalDayOffset"

    ''' <summary>
    ''' A zero offset makes each logical day in the calendar start at midnight.
    ''' </summary>
    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)

#End Region

#Region " Interface Procedure & Functions" 'Interface Implementing  Part..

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
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub
    ''' <summary>
    ''' Loads the month view's active day into the day view, the total box and both summary grids;
    ''' it needs odt_DayTable and the summary tables to exist already, which is why UmonthView_Click
    ''' returns first when no employee is selected yet.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim lds_Data As DataRow
        Dim lobj_Condition As New ClsConditionBuilder
        ' ls_date is never read later in this method.
        Dim ls_date As String = Format(UmonthView.CalendarInfo.ActiveDay.Date, "MM/dd/yyyy")

        Try
            ' Clearing first keeps rows and appointments from an earlier day from mixing with the
            ' new day's.
            odt_DayTable.Clear()
            UDayview.CalendarInfo.Appointments.Clear()

            Dim ls_Sql As String = " SELECT TimeSheet.TmsID AS TmsID,TimeSheet.PMID AS ProjectID,Project.PMName AS ProjectName," & _
            " TimeSheet.WMID AS WorkID,ProjectWork.WMName AS WorkName," & _
            " TimeSheet.tsID AS TaskID,Task.tsName AS TaskName," & _
            " TimeSheet.stsID AS SubTaskId,SubTask.stsName AS SubTaskName," & _
            ClsFieldParser.FormatTimeField("TimeSheet.TmsFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & _
            ClsFieldParser.FormatTimeField("TimeSheet.TmsToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime," & _
            " TimeSheet.TmsNoOfHours AS HoursWorked, TimeSheet.TmsDate " & _
            " FROM (((TimeSheet LEFT JOIN Project ON TimeSheet.PMID = Project.PMID) LEFT JOIN ProjectWork ON TimeSheet.WMID = ProjectWork.WMID)" & _
            " LEFT JOIN SubTask ON TimeSheet.stsID = SubTask.stsID) LEFT JOIN Task ON TimeSheet.tsID = Task.tsID " & _
            " WHERE Timesheet.empID=" & wl_EmpId & " "

            ' GetQuery returns the base query combined with an equality condition on TmsDate for
            ' the active day.
            lobj_Condition.BaseQuery = ls_Sql
            lobj_Condition.Add("TimeSheet.TmsDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, UmonthView.CalendarInfo.ActiveDay.Date, Nothing, True)
            ls_Sql = lobj_Condition.GetQuery

            ' The rows go into the prebuilt odt_DayTable, so TshStaticID is filled by
            ' auto-increment and IsDeleted takes its default of False.
            clsDataStore.Access.FillStatement(ls_Sql, odt_DayTable)

            Dim lAppointment As Appointment
            For Each lds_Data In odt_DayTable.Rows
                ' Only the time of day is taken from FromTime and ToTime and added to midnight of
                ' the active day; for example a FromTime of 09:30 gives an appointment starting 9
                ' hours 30 minutes into that day.
                lAppointment = New Appointment(UmonthView.CalendarInfo.ActiveDay.Date.Add(CType(lds_Data("FromTime"), DateTime).TimeOfDay), _
                                               UmonthView.CalendarInfo.ActiveDay.Date.Add(CType(lds_Data("ToTime"), DateTime).TimeOfDay))
                ' With no project, the subject is the task, subtask and work names on separate
                ' lines; otherwise the project name goes in brackets after the task name.
                If IsDBNull(lds_Data("ProjectName")) Then
                    lAppointment.Subject = lds_Data("TaskName") & ControlChars.NewLine & lds_Data("SubTaskName") & ControlChars.NewLine & lds_Data("WorkName")
                Else
                    lAppointment.Subject = lds_Data("TaskName") & " (" & lds_Data("ProjectName") & ")" & ControlChars.NewLine & lds_Data("SubTaskName") & ControlChars.NewLine & lds_Data("WorkName")
                End If
                ' The key is the row's local auto-increment id, so each appointment can be matched
                ' back to its row in odt_DayTable; locking stops the user from moving or resizing
                ' it in the day view.
                lAppointment.DataKey = lds_Data("tshStaticID")
                lAppointment.Locked = True
                UDayview.CalendarInfo.Appointments.Add(lAppointment)
            Next

            ' Compute returns DBNull when no row passes the filter, for example on a day with no
            ' entries, so 0 is shown in that case.
            txtTotalHrs.Text = IIf(IsDBNull(odt_DayTable.Compute("SUM(HoursWorked)", "IsDeleted=FALSE")), 0, odt_DayTable.Compute("SUM(HoursWorked)", "IsDeleted=FALSE"))

            ' Both summary methods read odt_DayTable, so they must run after it has been filled.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lds_Data = Nothing
            lobj_Condition = Nothing
        End Try

    End Sub
#End Region

#Region "Form Initiailization Procedures & Functions"
    ''' <summary>
    ''' Builds a three-level tree: the logged-in employee at the root, that employee's projects
    ''' below it, and each project's assigned employees below each project.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim ls_Tag As String
        Dim ln_TreeNode As TreeNode
        Dim lrow1 As DataRow
        Dim lrow2 As DataRow
        Dim lrow3 As DataRow
        Dim ltbl_EmpName As DataTable
        Dim ltbl_Project As DataTable
        Dim ltbl_EmpProject As DataTable
        Try
            ' create a root node.
            ls_Tag = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID
            ' One query is run per project for its members, so the number of queries grows with
            ' the number of projects.
            ltbl_EmpName = clsDataStore.Access.FillStatement(ls_Tag)
            For Each lrow1 In ltbl_EmpName.Rows
                ln_TreeNode = Me.tvwTimesheet.Nodes.Add(lrow1("empName"))
                ln_TreeNode.Tag = lrow1("empID")

                ' Project nodes get a tag of "P" followed by the id, which is not numeric, so
                ' tvwTimesheet_AfterSelect ignores them; employee nodes carry the bare numeric
                ' empID.
                ls_Tag = "SELECT PMID,PMName FROM Project WHERE empID =" & gl_EmpID
                ltbl_Project = clsDataStore.Access.FillStatement(ls_Tag)
                For Each lrow2 In ltbl_Project.Rows
                    Dim leaf As TreeNode = ln_TreeNode.Nodes.Add(lrow2("PMName"))
                    leaf.Text = lrow2("PMName")
                    leaf.Tag = "P" & lrow2("PMID")
                    ls_Tag = "SELECT EmployeeProject.epID, EmployeeProject.PmID, Employee.empName,Employee.empID FROM EmployeeProject INNER JOIN Employee ON EmployeeProject.empID = Employee.empID WHERE PMID=" & lrow2("PMID")
                    ltbl_EmpProject = clsDataStore.Access.FillStatement(ls_Tag)
                    For Each lrow3 In ltbl_EmpProject.Rows
                        ' The node is added with the id as its text, then the text is replaced by
                        ' the name, while the tag keeps the id used when the node is selected.
                        Dim Level As TreeNode = leaf.Nodes.Add(lrow3("empid"))
                        Level.Text = lrow3("empName")
                        Level.Tag = lrow3("empid")
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lrow2 = Nothing
            lrow3 = Nothing
            lrow1 = Nothing
            ls_Tag = Nothing
            ltbl_Project = Nothing
            ltbl_EmpProject = Nothing
            ln_TreeNode = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the in-memory schema that the timesheet query is filled into; it runs on every
    ''' employee selection, so any previous day table is discarded.
    ''' </summary>
    Private Sub wp_DayTable()
        Try
            'Construction of Datatable for Timesheet entry form which get shows Day Based detail information of Selected Employee
            odt_DayTable = New DataTable

            ' TshStaticID is the primary key and numbers rows 1, 2, 3 and so on as they are added;
            ' the query does not return it, so every loaded row gets its value here.
            odt_DayTable.Columns.Add().ColumnName = "TshStaticID"
            odt_DayTable.Columns("TshStaticID").DataType = GetType(Long)
            odt_DayTable.PrimaryKey = New DataColumn() {odt_DayTable.Columns("TshStaticID")}
            odt_DayTable.Columns("TshStaticID").AutoIncrement = True
            odt_DayTable.Columns("TshStaticID").AutoIncrementSeed = 1

            odt_DayTable.Columns.Add().ColumnName = "TmsID"
            odt_DayTable.Columns("TmsID").DataType = GetType(Long)
            odt_DayTable.Columns("TmsID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "FromTime"
            odt_DayTable.Columns(2).DataType = GetType(DateTime)

            odt_DayTable.Columns.Add().ColumnName = "ToTime"
            odt_DayTable.Columns(3).DataType = GetType(DateTime)

            odt_DayTable.Columns.Add().ColumnName = "ProjectID"
            odt_DayTable.Columns(4).DataType = GetType(Long)
            odt_DayTable.Columns(4).DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "ProjectName"
            odt_DayTable.Columns(5).DataType = GetType(String)
            odt_DayTable.Columns(5).DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "TaskID"
            odt_DayTable.Columns(6).DataType = GetType(Long)
            odt_DayTable.Columns(6).DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "TaskName"
            odt_DayTable.Columns(7).DataType = GetType(String)
            odt_DayTable.Columns(7).DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "SubTaskID"
            odt_DayTable.Columns(8).DataType = GetType(Long)
            odt_DayTable.Columns(8).DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "SubTaskName"
            odt_DayTable.Columns(9).DataType = GetType(String)
            odt_DayTable.Columns(9).DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "WorkID"
            odt_DayTable.Columns(10).DataType = GetType(Long)
            odt_DayTable.Columns(10).DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "WorkName"
            odt_DayTable.Columns(11).DataType = GetType(String)
            odt_DayTable.Columns(11).DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "HoursWorked"
            odt_DayTable.Columns(12).DataType = GetType(Double)
            odt_DayTable.Columns(12).DefaultValue = 0

            ' IsDeleted defaults to False, and the total and summary filters count only rows where
            ' it is still False.
            odt_DayTable.Columns.Add().ColumnName = "IsDeleted"
            odt_DayTable.Columns(13).DataType = GetType(Boolean)
            odt_DayTable.Columns(13).DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'Construction of Datatable for Timesheet entry form which get shows Day Based detail information of gridproject
    Private Sub wp_ProSummary()
        Try
            ' Creates the project and task summary tables and binds them to their grids; binding
            ' generates the grid columns that wp_AddTableStyles then styles by index, so this
            ' method must run first.
            odt_ProSummary = New DataTable

            With odt_ProSummary.Columns
                .Add("ProjectID", GetType(Double))
                .Add("ProjectName", GetType(String))
                .Add("HoursWorked", GetType(Double))
            End With
            grdProjectSummary.DataSource = odt_ProSummary

            'Construction of Datatable for Timesheet entry form which get shows Day Based detail information of gridTask
            odt_TaskSummary = New DataTable
            With odt_TaskSummary.Columns
                .Add("TaskID", GetType(Double))
                .Add("TaskName", GetType(String))
                .Add("HoursWorked", GetType(Double))
            End With
            grdTaskSummary.DataSource = odt_TaskSummary

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 holds the hidden id, column 1 the name and column 2 the hours, in the order the
    ''' columns were added in wp_ProSummary.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdProjectSummary
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Project Name"
                .Columns(1).Width = 145
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 98
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            With grdTaskSummary
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Task Name"
                .Columns(1).Width = 145
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 98
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Daywise Retrieval Process "
    ''' <summary>
    ''' Same loading as wp_Retrieve, except the date comes from LoadForm: this form's month view,
    ''' the month view of another form, or today for any other value.
    ''' </summary>
    Private Sub wp_RetrieveToday()
        Dim lds_Data As DataRow
        Dim lobj_Condition As New ClsConditionBuilder
        Dim ld_Date As Object
        Try
            odt_DayTable.Clear()
            UDayview.CalendarInfo.Appointments.Clear()

            ' For FromMonthView the day view header is also set to that form's active day in
            ' dd/MM/yyyy form.
            Select Case _LoadForm
                Case LoadType.FromTimeSheet
                    ld_Date = UmonthView.CalendarInfo.ActiveDay.Date
                Case LoadType.FromMonthView
                    ld_Date = ObjectForm.objfrmMonthview.UmvsMonthview.CalendarInfo.ActiveDay.Date
                    UDayview.DayTextFormat = Format(ObjectForm.objfrmMonthview.UmvsMonthview.CalendarInfo.ActiveDay.Date, "dd/MM/yyyy")
                Case Else

                    ld_Date = Today

            End Select


            Dim ls_Sql As String = " SELECT TimeSheet.TmsID AS TmsID,TimeSheet.PMID AS ProjectID,Project.PMName AS ProjectName," & _
            " TimeSheet.WMID AS WorkID,ProjectWork.WMName AS WorkName," & _
            " TimeSheet.tsID AS TaskID,Task.tsName AS TaskName," & _
            " TimeSheet.stsID AS SubTaskId,SubTask.stsName AS SubTaskName," & _
            ClsFieldParser.FormatTimeField("TimeSheet.TmsFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime," & _
            ClsFieldParser.FormatTimeField("TimeSheet.TmsToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime," & _
            "TimeSheet.TmsNoOfHours AS HoursWorked, TimeSheet.TmsDate " & _
            " FROM (((TimeSheet LEFT JOIN Project ON TimeSheet.PMID = Project.PMID)" & _
            " LEFT JOIN ProjectWork ON TimeSheet.WMID = ProjectWork.WMID)" & _
            " LEFT JOIN SubTask ON TimeSheet.stsID = SubTask.stsID) LEFT JOIN Task ON TimeSheet.tsID = Task.tsID " & _
            " WHERE Timesheet.empID = " & wl_EmpId & " "

            ' ld_Date is an Object so that it can hold whichever date was chosen above, and it is
            ' converted with CDate when the appointment times are built.
            lobj_Condition.BaseQuery = ls_Sql
            lobj_Condition.Add("TimeSheet.TmsDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ld_Date, Nothing, True)
            ls_Sql = lobj_Condition.GetQuery

            clsDataStore.Access.FillStatement(ls_Sql, odt_DayTable)

            Dim lAppointment As Appointment
            For Each lds_Data In odt_DayTable.Rows
                ' Times are added to the chosen date rather than to this form's month view date,
                ' so the appointments fall on the day that was actually queried.
                lAppointment = New Appointment(CDate(ld_Date).Add(CType(lds_Data("FromTime"), DateTime).TimeOfDay), _
                                               CDate(ld_Date).Add(CType(lds_Data("ToTime"), DateTime).TimeOfDay))
                If IsDBNull(lds_Data("ProjectName")) Then
                    lAppointment.Subject = lds_Data("TaskName") & ControlChars.NewLine & lds_Data("SubTaskName") & ControlChars.NewLine & lds_Data("WorkName")
                Else
                    lAppointment.Subject = lds_Data("TaskName") & " (" & lds_Data("ProjectName") & ")" & ControlChars.NewLine & lds_Data("SubTaskName") & ControlChars.NewLine & lds_Data("WorkName")
                End If
                lAppointment.DataKey = lds_Data("tshStaticID")
                lAppointment.Locked = True
                UDayview.CalendarInfo.Appointments.Add(lAppointment)
            Next

            ' As in wp_Retrieve, an empty day gives DBNull from Compute and shows 0.
            txtTotalHrs.Text = IIf(IsDBNull(odt_DayTable.Compute("SUM(HoursWorked)", "IsDeleted=FALSE")), 0, odt_DayTable.Compute("SUM(HoursWorked)", "IsDeleted=FALSE"))

            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lds_Data = Nothing
            lobj_Condition = Nothing
        End Try

    End Sub
#End Region

#Region "  Daywise Project and Task Summary Grid Filling"

    'DayWise Project Summary Grid Filling
    Private Sub wp_FillGridProSummary()
        ' Builds one summary row per project from odt_DayTable, summing the hours of rows not
        ' marked deleted.
        Dim lArrDetail() As DataRow = Nothing
        Dim lArrSummary() As DataRow = Nothing
        Dim ldr_Summary As DataRow
        ' ld_Current holds the last project id handled; because 0 is the starting value, rows with
        ' project id 0 are never picked up.
        Dim ld_Current As Double = 0
        Dim li_numrow As Integer

        Try
            ' The table is emptied first so that totals from the previous day do not remain.
            odt_ProSummary.Clear()
            For li_numrow = 0 To odt_DayTable.Rows.Count - 1
                ' A project is only processed again when its id differs from the row just before
                ' it, which skips consecutive repeats; for ids 5, 5, 7, 5 the project is summed at
                ' rows 0, 2 and 3.
                If odt_DayTable.Rows(li_numrow).Item("ProjectID") <> ld_Current AndAlso odt_DayTable.Rows(li_numrow).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then    'change row
                    ld_Current = odt_DayTable.Rows(li_numrow).Item("ProjectID")
                    lArrDetail = odt_DayTable.Select("ProjectID = " & ld_Current & " AND IsDeleted = 'FALSE'") 'To Get Data From Detail(odt_DayTable) Tabel
                    ' Any row already present for this project is found so it can be removed
                    ' before being rebuilt; in the 5, 5, 7, 5 example, the row added at index 0 is
                    ' removed at index 3 and added again, leaving one row per project.
                    lArrSummary = odt_ProSummary.Select("ProjectID = " & ld_Current)

                    If lArrDetail.Length > 0 Then
                        If lArrSummary.Length > 0 Then
                            For li As Integer = 0 To lArrSummary.Length - 1
                                lArrSummary(li).Delete()
                            Next
                            odt_ProSummary.AcceptChanges()
                        End If
                        ldr_Summary = odt_ProSummary.NewRow
                        ldr_Summary("ProjectID") = lArrDetail(0)("ProjectID")
                        ldr_Summary("ProjectName") = lArrDetail(0)("ProjectName")
                        ' The sum covers every non-deleted row of this project in the day, not
                        ' just the consecutive run, so rebuilding gives the same total each time.
                        ldr_Summary("HoursWorked") = odt_DayTable.Compute("SUM(HoursWorked)", "ProjectID = " & lArrDetail(0)("ProjectID") & " AND IsDeleted = 'FALSE'")
                        ' Hours are rounded to two decimals, so 2.333 is shown as 2.33.
                        ldr_Summary("HoursWorked") = Math.Round(CDbl(ldr_Summary("HoursWorked")), 2)
                        ' Rows whose project id is 0 are built but not added, so entries with no
                        ' project do not appear in the project grid.
                        If ldr_Summary("ProjectID") <> 0 Then
                            odt_ProSummary.Rows.Add(ldr_Summary)
                        End If
                        ldr_Summary = Nothing
                        odt_ProSummary.AcceptChanges()
                    End If
                End If
            Next
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            lArrDetail = Nothing
            lArrSummary = Nothing
        End Try

    End Sub

    'DayWise Task Summary Grid Filling
    Private Sub wp_FillGridTaskSummary()
        ' Same grouping as wp_FillGridProSummary, keyed on TaskID and writing to odt_TaskSummary.
        Dim lArrDetail() As DataRow = Nothing
        Dim lArrSummary() As DataRow = Nothing
        Dim ldr_Summary As DataRow
        Dim ld_Current As Double = 0
        Dim li_numrow As Integer
        Try
            odt_TaskSummary.Clear()
            ' Task ids that recur after a different task are summed again, and the older summary
            ' row is replaced so each task appears once.
            For li_numrow = 0 To odt_DayTable.Rows.Count - 1
                If odt_DayTable.Rows(li_numrow).Item("TaskID") <> ld_Current AndAlso odt_DayTable.Rows(li_numrow).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then    'change row
                    ld_Current = odt_DayTable.Rows(li_numrow).Item("TaskID")
                    lArrDetail = odt_DayTable.Select("TaskID = " & ld_Current & " AND IsDeleted='FALSE'")
                    lArrSummary = odt_TaskSummary.Select("TaskID = " & ld_Current)

                    If lArrDetail.Length > 0 Then
                        If lArrSummary.Length > 0 Then
                            For li As Integer = 0 To lArrSummary.Length - 1
                                lArrSummary(li).Delete()
                            Next
                            odt_TaskSummary.AcceptChanges()
                        End If
                        ldr_Summary = odt_TaskSummary.NewRow
                        ldr_Summary("TaskID") = lArrDetail(0)("TaskID")
                        ldr_Summary("TaskName") = lArrDetail(0)("TaskName")
                        ldr_Summary("HoursWorked") = odt_DayTable.Compute("SUM(HoursWorked)", "TaskID = " & lArrDetail(0)("TaskID") & " AND IsDeleted = 'FALSE'")
                        ldr_Summary("HoursWorked") = Math.Round(CDbl(ldr_Summary("HoursWorked")), 2)
                        ' Task id 0 is left out of the grid, in the same way as project id 0.
                        If ldr_Summary("TaskID") <> 0 Then
                            odt_TaskSummary.Rows.Add(ldr_Summary)
                        End If
                        ldr_Summary = Nothing
                        odt_TaskSummary.AcceptChanges()
                    End If
                End If
            Next
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            lArrDetail = Nothing
            lArrSummary = Nothing
        End Try

    End Sub
#End Region

#Region "Monthly Active Appointment Process "
    ''' <summary>
    ''' Bolds each day of the given month and year on which the current employee has at least one
    ''' timesheet entry; grouping by TmsDate gives one row per day.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)
        Dim ltbl_ATable As New DataTable
        Dim lds_Data As DataRow
        Dim lappearance As New Infragistics.Win.Appearance
        Dim ldt As DateTime
        Try
            Dim ls_Sql As String
            ls_Sql = " SELECT TmsDate From TimeSheet " & _
            " WHERE Month(TmsDate)=" & Mnth & " AND empID=" & wl_EmpId & " AND Year(TmsDate)=" & year & _
            " Group By TmsDate"

            clsDataStore.Access.FillStatement(ls_Sql, ltbl_ATable)

            ' Reset removes the bolding of the previously shown month before the new days are
            ' marked.
            UmonthView.CalendarLook.DaysOfYearLook.Reset()
            For Each lds_Data In ltbl_ATable.Rows
                ' One Appearance object is shared by every bolded day, so a change to it affects
                ' all of them.
                lappearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                ldt = CType(lds_Data("TmsDate"), Date)
                UmonthView.CalendarLook.DaysOfYearLook(ldt).Appearance = lappearance
            Next

            If ltbl_ATable.Rows.Count = 0 Then
                UmonthView.CalendarLook.DaysOfYearLook.Reset()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lds_Data = Nothing
            lappearance = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Bolds entry days for the month last stored in wi_Month and wl_Year, which the form load and
    ''' the month scroll handler keep up to date.
    ''' </summary>
    Private Sub wp_ActiveAppointment()
        Try
            wp_ActiveTable(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region

#Region " Control Validation & Process in Treeview and MonthView & other Control Process"

    ''' <summary>
    ''' Only nodes with numeric tags (employee nodes) load data; project nodes, whose tags start
    ''' with "P", do nothing.
    ''' </summary>
    Private Sub tvwTimesheet_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwTimesheet.AfterSelect
        Try
            If IsNumeric(e.Node.Tag) Then
                ' Resets the day view to days starting at midnight and scrolls it so the slot at
                ' index 18 is the first one visible.
                UltraCalendarInfo1.LogicalDayOffset = defaultLogicalDayOffset
                UDayview.FirstVisibleTimeSlot = UDayview.TimeSlots(18)

                UDayview.DayTextFormat = UmonthView.CalendarInfo.ActiveDay.Date
                ' The tables are rebuilt before the employee id is stored and the data is loaded;
                ' wl_EmpId must be set before wp_ActiveAppointment and wp_RetrieveToday because
                ' both put it into their queries.
                wp_DayTable()
                wp_ProSummary()
                wp_AddTableStyles()
                wl_EmpId = CType(e.Node.Tag, Long)
                wp_ActiveAppointment()
                wp_RetrieveToday()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tvwTimesheet_AfterSelect()")
        End Try

    End Sub

    ''' <summary>
    ''' This runs before the scroll is shown, so the bolding is already done for the month that
    ''' appears.
    ''' </summary>
    Private Sub UmonthView_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles UmonthView.BeforeMonthScroll
        Try
            ' NewFirstMonth is the month about to be shown. wi_Month and wl_Year are set here and
            ' at form load, and wp_ActiveAppointment reads them when another staff member is selected.
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wp_ActiveTable(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " UmonthView_BeforeMonthScroll()")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the newly active day for the currently selected employee.
    ''' </summary>
    Private Sub UmonthView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmonthView.Click
        Try
            ' odt_DayTable is created only when an employee node is selected, so clicks made
            ' before that are ignored.
            If odt_DayTable Is Nothing Then Exit Sub
            odt_DayTable.Clear()
            Dim ldate As String
            ldate = UmonthView.CalendarInfo.ActiveDay.Date
            UDayview.DayTextFormat = ldate
            UDayview.CalendarInfo.Appointments.Clear()
            ' wp_Retrieve clears the table and appointments again itself, and then refills them
            ' for the month view's active day.
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "UmonthView_Click()")
        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click()")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the tree and stores the month view's starting month and year, so wp_ActiveAppointment
    ''' has a month to bold when the first employee is selected.
    ''' </summary>
    Private Sub frmProjectTimesheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_CreateTreeView()
            wl_Year = UmonthView.CalendarInfo.ActiveDay.Date.Year
            wi_Month = UmonthView.CalendarInfo.ActiveDay.Date.Month
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmProjectTimesheet_Load()")
        End Try

    End Sub

    Private Sub frmProjectTimeSheet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared reference to this form so that no reference to the closed instance
            ' remains.
            objfrmProTimesheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmProjectTimeSheet_Closing()")
        End Try
    End Sub

#End Region


End Class
