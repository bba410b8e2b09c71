''' <summary>
''' Shows one read-only grid summarising an employee's timesheet or expense records between two
''' dates, with the report kind chosen by LoadSummary. The caller sets LoadSummary, EmpID,
''' stmFromDate, stmToDate and MeText before the form loads, because the Load handler reads them
''' once, runs one of five fill routines and then sets the caption. The three timesheet routines
''' load a joined query into a DataTable, make two passes over its rows to build a Remarks text from
''' leave lookups, bind it to grdReports and then hide the helper columns. The two expense routines
''' bind their query result directly. Each routine shows errors in a message box instead of raising
''' them.
''' </summary>
Public Class frmSummary
    Inherits System.Windows.Forms.Form
    Implements IMaster

    Private ws_MeText As String
    Private wl_StmID As Long
    ''' <summary>
    ''' Selects the report kind, from 1 to 5 as in the Case labels of the Load handler; any other
    ''' value leaves the grid unbound but still sets the caption.
    ''' </summary>
    Private wl_LoadSumm As Long
    ''' <summary>
    ''' Concatenated into every summary query as a number, so the default of 0 matches only rows
    ''' whose empID is 0.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Kept as a string and passed with DataType.DateType to the condition builder as the lower
    ''' bound of the Between filter on tmDate or expDate; wdt_ToDate is the upper bound.
    ''' </summary>
    Private wdt_FromDate As String
    Private wdt_ToDate As String
    Private ws_EmpName As String

    ''' <summary>
    ''' Becomes the window caption at the end of the Load handler, after the grid has been filled.
    ''' </summary>
    Property MeText() As String
        Get
            Return ws_MeText
        End Get
        Set(ByVal Value As String)
            ws_MeText = Value
        End Set
    End Property

    Property LoadSummary() As Long
        Get
            Return wl_LoadSumm
        End Get
        Set(ByVal Value As Long)
            wl_LoadSumm = Value
        End Set
    End Property


    Property StmID() As Long
        Get
            Return wl_StmID
        End Get
        Set(ByVal Value As Long)
            wl_StmID = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only when the form loads, so changing it afterwards does not refresh the grid; the same
    ''' holds for stmToDate, EmpID and LoadSummary.
    ''' </summary>
    Property stmFromDate() As String
        Get
            Return wdt_FromDate
        End Get
        Set(ByVal Value As String)
            wdt_FromDate = Value
        End Set
    End Property

    Property stmToDate() As String
        Get
            Return wdt_ToDate
        End Get
        Set(ByVal Value As String)
            wdt_ToDate = Value
        End Set
    End Property

    Property EmpName() As String
        Get
            Return ws_EmpName
        End Get
        Set(ByVal Value As String)
            ws_EmpName = Value
        End Set
    End Property

    Property EmpID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal Value As Long)
            wl_EmpID = Value
        End Set
    End Property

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
    ''' Runs once per form instance and is the only place where a fill routine is chosen, so the
    ''' grid is never rebuilt while the form stays open.
    ''' </summary>
    Private Sub frmSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because the Catch shows the error instead of rethrowing it, the reset to the arrow
        ' cursor at the end still runs after a failure.
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case wl_LoadSumm
                Case 1  'LOad summary date wise
                    Call wp_FillGrdSummDateWise()
                Case 2  'Fill project wise summary
                    Call wp_FillGrdsummProWise()
                Case 3  'Fill task wise summary
                    Call wp_FillGrdSummTskWise()
                Case 4  'Fill expense date wise summary
                    Call wp_FillGrdSummExpDW()
                Case 5  'Fill expense detail summary
                    Call wp_FillGrdSummExpDet()
            End Select
            ' Set after the fill, and also when wl_LoadSumm matches no Case, so every summary
            ' window gets its caption.
            Me.Text = ws_MeText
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

    ''' <summary>
    ''' Builds one row per Timesheet entry of the employee in the date range, ordered by date.
    ''' Remarks starts as the holiday name from the join. The first pass replaces it with the leave
    ''' name, adding "(h)" for a half day. The second pass fills it from the leave request only if
    ''' it is still empty. Example: a row with no holiday, a leave named Sick and lvType_syscID
    ''' equal to eSysChild.HalfDay gets "Sick(h)", and its request leave name is then ignored
    ''' because Remarks is no longer empty.
    ''' </summary>
    Private Sub wp_FillGrdSummDateWise()
        Dim lo_Condition As New ClsConditionBuilder
        Dim ls_Query As String
        Dim lo_Row As DataRow
        Dim Lo_UnionTbl As New DataTable
        Dim Lo_RLValues As DataTable = New DataTable
        Dim ls_Leave As String
        Dim ll_RLType As Long
        Dim ls_RL As String
        Try
            ' Selects rlID, lvID and lvType_syscID without aliases so the later passes can read
            ' them by those names and wp_AddTblStyles can hide them. The joins start from
            ' SubmitTimesheet, but the WHERE clause on Timesheet.empID drops any row that has no
            ' matching Timesheet.
            ls_Query = "SELECT tmDate AS [Date]," & _
                            "Employee.empName AS [Employee Name], " & _
                            "tmNoOfHours AS [Total No of Hrs], " & _
                            "tmOTHours AS [OT Hrs], " & _
                            "HolidayList.hllName AS [Remarks]," & _
                            "Timesheet.rlID,Timesheet.lvID, " & _
                            "Timesheet.lvType_syscID " & _
                            "FROM (((SubmitTimesheet LEFT JOIN Timesheet " & _
                            "ON timesheet.stmID = SubmitTimesheet.stmID) " & _
                            " LEFT JOIN Employee " & _
                            "ON Timesheet.empID = Employee.empID) " & _
                            " LEFT JOIN HolidayList " & _
                            "ON Timesheet.hllID = HolidayList.hllID) " & _
                            " LEFT JOIN RequestLeave " & _
                            "ON Timesheet.rlID = RequestLeave.rlID " & _
                            " WHERE Timesheet.empID = " & wl_EmpID

            lo_Condition.BaseQuery = ls_Query
            ' The condition builder extends the employee filter already in BaseQuery, so GetQuery
            ' yields both conditions in one statement.
            lo_Condition.Add(" tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            ls_Query = lo_Condition.GetQuery

            ls_Query = ls_Query & " ORDER BY tmDate ASC"
            ' Fills the local table that is later bound to the grid, so changes made to its rows
            ' in the passes below show in the grid.
            clsDataStore.Access.FillStatement(ls_Query, Lo_UnionTbl)

            For Each lo_Row In Lo_UnionTbl.Rows
                ' A row without a direct leave keeps its holiday name, or DBNull, for the second
                ' pass to handle.
                If IsDBNull(lo_Row.Item("lvID")) = False Then
                    ls_Query = "SELECT lvName " & _
                                "FROM Leave " & _
                                "WHERE lvID = " & lo_Row.Item("lvID")

                    ' A DBNull lvName becomes an empty string, which the next check treats as no
                    ' leave, so Remarks keeps its holiday name.
                    ls_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    If ls_Leave <> "" Then
                        ' The half-day marker is added here only; a full-day or other leave type
                        ' shows the bare leave name.
                        If lo_Row.Item("lvType_syscID") = eSysChild.HalfDay Then
                            lo_Row.Item("Remarks") = ls_Leave + "(h)"
                        Else
                            lo_Row.Item("Remarks") = ls_Leave
                        End If
                    End If
                End If
            Next

            For Each lo_Row In Lo_UnionTbl.Rows
                ' Only rows linked to a leave request are looked up; rows without one keep
                ' whatever Remarks the first pass left.
                If IsDBNull(lo_Row.Item("rlID")) = False Then
                    ls_Query = "SELECT rlType_usrcID FROM RequestLeave" & _
                                " WHERE rlID = " & lo_Row.Item("rlID")

                    ' A request with no type yields 0, which is still used in the lookup below.
                    ll_RLType = IIf(IsDBNull((clsDataStore.Access.GetSingleValue(ls_Query))), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                    ' A fresh builder is needed because the earlier one still holds the base query
                    ' and the range condition on tmDate.
                    lo_Condition = New ClsConditionBuilder()

                    ' Finds a leave name through any Timesheet row whose request has the same type
                    ' as this row's request; the tmDate condition added below narrows it to this
                    ' row's date.
                    ls_Query = "SELECT lvName" & _
                               " FROM (Timesheet" & _
                               " LEFT JOIN RequestLeave" & _
                               " ON RequestLeave.rlID = Timesheet.rlID)" & _
                               " LEFT JOIN Leave" & _
                               " ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                               " WHERE rlType_usrcID = " & ll_RLType & ""

                    lo_Condition.BaseQuery = ls_Query

                    ' Compares tmDate with this row's own Date value, taken from the aliased
                    ' column of the main query.
                    lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, lo_Row.Item("Date"), , True)
                    ls_Query = lo_Condition.GetQuery

                    ' A missing name becomes an empty string, so Remarks may end up as "" rather
                    ' than DBNull.
                    ls_RL = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    ' Holiday or direct leave text set earlier wins; the request leave name only
                    ' fills a Remarks that is DBNull or an empty string.
                    If IsDBNull(lo_Row.Item("Remarks")) = False Then
                        If lo_Row.Item("Remarks") = "" Then
                            lo_Row.Item("Remarks") = ls_RL
                        End If
                    Else
                        lo_Row.Item("Remarks") = ls_RL
                    End If

                End If
            Next

            grdReports.DataSource = Lo_UnionTbl

            ' Must follow the DataSource assignment, because the columns to hide exist in the grid
            ' layout only after binding.
            Call wp_AddTblStyles()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same two Remarks passes as the date-wise summary, but each row is one TimesheetDetail entry
    ''' with its project name and the hours of that entry, so one date can appear on several rows.
    ''' </summary>
    Private Sub wp_FillGrdsummProWise()
        Dim lo_Condition As New ClsConditionBuilder
        Dim ls_Query As String
        Dim lo_Row As DataRow
        Dim Lo_UnionTbl As New DataTable
        Dim ls_Leave As String

        Dim lo_RLValues As DataTable = New DataTable
        Dim ll_RLType As Long
        Dim ls_RL As String

        Try
            ' The hours come from TimesheetDetail rather than the Timesheet total, and Remarks
            ' again starts as the holiday name, to be replaced or filled by the passes below.
            ls_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                           "Employee.empName AS [Employee Name], " & _
                           "Project.PMName AS [Project Name]," & _
                           "TimesheetDetail.tmdNoOfHours AS [Total No of Hrs], " & _
                           "HolidayList.hllName AS [Remarks], " & _
                           "Timesheet.rlID,Timesheet.lvID," & _
                           "Timesheet.lvType_syscID " & _
                            " FROM (((TimesheetDetail LEFT JOIN Timesheet " & _
                            "ON Timesheet.tmID = TimesheetDetail.tmID) LEFT JOIN Employee " & _
                            "ON Timesheet.empID = Employee.empID) LEFT JOIN Project " & _
                            "ON TimesheetDetail.PMID = Project.PMID) " & _
                            "LEFT JOIN HolidayList " & _
                            "ON Timesheet.hllID = HolidayList.hllID " & _
                            " WHERE Timesheet.empID = " & wl_EmpID

            lo_Condition.BaseQuery = ls_Query
            ' Between on tmDate limits the detail rows to the chosen range through their parent
            ' Timesheet.
            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            ls_Query = lo_Condition.GetQuery

            ls_Query = ls_Query & "ORDER BY tmDate ASC"
            clsDataStore.Access.FillStatement(ls_Query, Lo_UnionTbl)

            For Each lo_Row In Lo_UnionTbl.Rows
                If IsDBNull(lo_Row.Item("lvID")) = False Then
                    ls_Query = "SELECT lvName " & _
                                "FROM Leave " & _
                                "WHERE lvID = " & lo_Row.Item("lvID")

                    ' An empty leave name leaves Remarks unchanged, as in the date-wise summary.
                    ls_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    If ls_Leave <> "" Then
                        If lo_Row.Item("lvType_syscID") = eSysChild.HalfDay Then
                            lo_Row.Item("Remarks") = ls_Leave + "(h)"
                        Else
                            lo_Row.Item("Remarks") = ls_Leave
                        End If
                    End If
                End If
            Next

            For Each lo_Row In Lo_UnionTbl.Rows
                If IsDBNull(lo_Row.Item("rlID")) = False Then
                    ls_Query = "SELECT rlType_usrcID FROM RequestLeave" & _
                                " WHERE rlID = " & lo_Row.Item("rlID")

                    ' A request without a type gives 0 for the lookup that follows.
                    ll_RLType = IIf(IsDBNull((clsDataStore.Access.GetSingleValue(ls_Query))), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                    ' New builder so the range condition from the main query is not carried into
                    ' this lookup.
                    lo_Condition = New ClsConditionBuilder()

                    ls_Query = "SELECT lvName" & _
                               " FROM (Timesheet" & _
                               " LEFT JOIN RequestLeave" & _
                               " ON RequestLeave.rlID = Timesheet.rlID)" & _
                               " LEFT JOIN Leave" & _
                               " ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                               " WHERE rlType_usrcID = " & ll_RLType & ""

                    lo_Condition.BaseQuery = ls_Query

                    ' Ties the lookup to this row's Date, so every detail row of a day gets the
                    ' same request leave name.
                    lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, lo_Row.Item("Date"), , True)
                    ls_Query = lo_Condition.GetQuery

                    ls_RL = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    ' Only a DBNull or empty Remarks is filled; holiday and direct leave text set
                    ' earlier are kept.
                    If IsDBNull(lo_Row.Item("Remarks")) = False Then
                        If lo_Row.Item("Remarks") = "" Then
                            lo_Row.Item("Remarks") = ls_RL
                        End If
                    Else
                        lo_Row.Item("Remarks") = ls_RL
                    End If

                End If
            Next

            grdReports.DataSource = Lo_UnionTbl

            ' Hides the helper columns, which exist only after the table is bound.
            Call wp_AddTblStyles()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the project-wise summary, joining Task instead of Project, so each
    ''' TimesheetDetail row shows its task name and hours.
    ''' </summary>
    Private Sub wp_FillGrdSummTskWise()
        Dim lo_Condition As New ClsConditionBuilder
        Dim ls_Query As String
        Dim lo_Row As DataRow
        Dim Lo_UnionTbl As New DataTable
        Dim ls_Leave As String

        Dim lo_RLValues As DataTable = New DataTable
        Dim ll_RLType As Long
        Dim ls_RL As String

        Try
            ' The helper columns rlID, lvID and lvType_syscID are needed by the passes below and
            ' by wp_AddTblStyles, which hides them by these exact names.
            ls_Query = "SELECT Timesheet.tmDate AS [Date]," & _
                           "Employee.empName AS [Employee Name], " & _
                           "Task.tsName AS [Task Name]," & _
                           "TimesheetDetail.tmdNoOfHours AS [Total No of Hrs], " & _
                           "HolidayList.hllName AS [Remarks], " & _
                           "Timesheet.rlID,Timesheet.lvID," & _
                           "Timesheet.lvType_syscID" & _
                           " FROM (((TimesheetDetail LEFT JOIN Timesheet " & _
                           "ON Timesheet.tmID = TimesheetDetail.tmID) LEFT JOIN Employee " & _
                           "ON Timesheet.empID = Employee.empID) LEFT JOIN Task " & _
                           "ON TimesheetDetail.tsID = Task.tsID) " & _
                           "LEFT JOIN HolidayList " & _
                            "ON Timesheet.hllID = HolidayList.hllID " & _
                          " WHERE Timesheet.empID = " & wl_EmpID

            lo_Condition.BaseQuery = ls_Query
            ' Filters the parent Timesheet date to the range held in the two date fields.
            lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            ls_Query = lo_Condition.GetQuery

            ls_Query = ls_Query & "ORDER BY tmDate ASC"
            clsDataStore.Access.FillStatement(ls_Query, Lo_UnionTbl)

            For Each lo_Row In Lo_UnionTbl.Rows
                If IsDBNull(lo_Row.Item("lvID")) = False Then
                    ls_Query = "SELECT lvName " & _
                                "FROM Leave " & _
                                "WHERE lvID = " & lo_Row.Item("lvID")

                    ' A DBNull leave name becomes an empty string and is skipped by the next
                    ' check.
                    ls_Leave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    If ls_Leave <> "" Then
                        ' Half-day leave gets the "(h)" suffix; other types show the leave name
                        ' alone.
                        If lo_Row.Item("lvType_syscID") = eSysChild.HalfDay Then
                            lo_Row.Item("Remarks") = ls_Leave + "(h)"
                        Else
                            lo_Row.Item("Remarks") = ls_Leave
                        End If
                    End If
                End If
            Next

            For Each lo_Row In Lo_UnionTbl.Rows
                If IsDBNull(lo_Row.Item("rlID")) = False Then
                    ls_Query = "SELECT rlType_usrcID FROM RequestLeave" & _
                                " WHERE rlID = " & lo_Row.Item("rlID")

                    ' Missing request type falls back to 0.
                    ll_RLType = IIf(IsDBNull((clsDataStore.Access.GetSingleValue(ls_Query))), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                    ' Fresh builder so only the single-date condition is applied to this lookup.
                    lo_Condition = New ClsConditionBuilder()

                    ls_Query = "SELECT lvName" & _
                               " FROM (Timesheet" & _
                               " LEFT JOIN RequestLeave" & _
                               " ON RequestLeave.rlID = Timesheet.rlID)" & _
                               " LEFT JOIN Leave" & _
                               " ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                               " WHERE rlType_usrcID = " & ll_RLType & ""

                    lo_Condition.BaseQuery = ls_Query

                    ' Matches this row's own date from the aliased Date column.
                    lo_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, lo_Row.Item("Date"), , True)
                    ls_Query = lo_Condition.GetQuery

                    ls_RL = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    ' Fills Remarks only when no holiday or direct leave text was set.
                    If IsDBNull(lo_Row.Item("Remarks")) = False Then
                        If lo_Row.Item("Remarks") = "" Then
                            lo_Row.Item("Remarks") = ls_RL
                        End If
                    Else
                        lo_Row.Item("Remarks") = ls_RL
                    End If

                End If
            Next

            ' Binding the local table shows the Remarks values changed in both passes.
            grdReports.DataSource = Lo_UnionTbl

            Call wp_AddTblStyles()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the employee's Expense rows in the date range with their project, work, task and sub
    ''' task names, ordered by date. No helper columns are selected, so there is no Remarks pass and
    ''' wp_AddTblStyles is not called.
    ''' </summary>
    Private Sub wp_FillGrdSummExpDW()
        Dim lo_Condition As New ClsConditionBuilder
        Dim ls_Query As String
        Try
            ls_Query = "SELECT expDate AS [Date]," & _
                        "Project.PMName AS [Project]," & _
                        " Work.WMName AS [Work]," & _
                        "Task.tsName AS [Task]," & _
                        "subtask.stsName AS [Sub task]," & _
                        " expTotalAmount AS [Total Amount]," & _
                        "expDescription AS [Description]" & _
                        " FROM (((Expense " & _
                        " LEFT JOIN Project " & _
                        "ON Expense.PMID = Project.PMID)" & _
                        " LEFT JOIN [Work]" & _
                        " ON Expense.WMID = Work.WMID) " & _
                        " LEFT JOIN Task" & _
                        " ON Expense.tsID = Task.tsID) " & _
                        " LEFT JOIN Subtask" & _
                        " ON Expense.stsID = Subtask.stsID " & _
                        " WHERE Expense.empID = " & wl_EmpID

            lo_Condition.BaseQuery = ls_Query
            ' Filters on expDate rather than tmDate, using the same two date fields as the
            ' timesheet summaries.
            lo_Condition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            ls_Query = lo_Condition.GetQuery

            ls_Query = ls_Query & "ORDER BY expDate ASC"

            ' This FillStatement overload returns the table that is bound directly to the grid.
            grdReports.DataSource = clsDataStore.Access.FillStatement(ls_Query)
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists one row per ExpenseDetail line, with its expense type name from usrChild, its amount
    ''' and description, plus the parent expense's description as Notes, so one expense can span
    ''' several rows.
    ''' </summary>
    Private Sub wp_FillGrdSummExpDet()
        Dim lo_Condition As New ClsConditionBuilder
        Dim ls_Query As String
        Try
            ' All joins are LEFT JOINs, so a line whose project, work, task, sub task or type is
            ' missing still appears, with that name shown as empty.
            ls_Query = "SELECT expDate AS [Date]," & _
                            "Project.PMName AS [Project]," & _
                            "Work.WMName AS [Work], " & _
                            "Task.tsName AS [Task]," & _
                            "Subtask.stsName AS [Sub task]," & _
                            " usrChild.usrcName AS [Expense Type]," & _
                            " exdAmount AS [Amount]," & _
                            " exdDescription AS [Description]," & _
                            " Expense.expDescription AS [Notes]" & _
                            " FROM (((((ExpenseDetail" & _
                            " LEFT JOIN Expense" & _
                            " ON Expense.expID = ExpenseDetail.expID) " & _
                            " LEFT JOIN Project" & _
                            " ON Expense.PMID = Project.PMID) " & _
                            " LEFT JOIN [Work]" & _
                            " ON Expense.WMID = Work.WMID) " & _
                            " LEFT JOIN Task" & _
                            " ON Expense.tsID = Task.tsID) " & _
                            " LEFT JOIN Subtask" & _
                            " ON Expense.stsID = Subtask.stsID) " & _
                            " LEFT JOIN usrChild" & _
                            " ON  ExpenseDetail.exdType_usrcID = usrChild.usrcID WHERE Expense.empID = " & _
                              wl_EmpID

            lo_Condition.BaseQuery = ls_Query
            ' The range filter uses the parent Expense date, so every line of an expense falls
            ' inside or outside the range together.
            lo_Condition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            ls_Query = lo_Condition.GetQuery

            ls_Query = ls_Query & "ORDER BY expDate ASC"

            grdReports.DataSource = clsDataStore.Access.FillStatement(ls_Query)
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the rlID, lvID and lvType_syscID columns in the top band of the grid. The names must
    ''' match the unaliased columns of the timesheet queries, because the grid exposes those columns
    ''' only after binding. Cases 4 and 5 are empty because the expense queries select no helper
    ''' columns.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            Select Case wl_LoadSumm
                Case 1  'LOad summary date wise
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 2  'Fill project wise summary
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 3  'Fill task wise summary
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 4  'Fill expense date wise summary

                Case 5  'Fill expense detail summary

            End Select
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
