''' <summary>
''' Shows approval rows for the employee held in gl_EmpID in the grdReportsMy grid. On load, one
''' UNION ALL query gathers expense, timesheet, leave and forgot-timesheet requests that the
''' employee raised or that people reporting to them raised. Every branch returns the same six
''' columns (From, To, Approval For, From Date, To Date, Status), which lets the UNION line up.
''' Apart from wp_Fill, the IMaster members have empty bodies. wp_SetControl shows the
''' reporting-manager label, grid and group box when at least one employee reports to gl_EmpID. Each
''' handler catches its own errors and shows them in a critical message box.
''' </summary>
Public Class frmPopup


    Implements IMaster

    ''' <summary>
    ''' Nothing is assigned, so this returns False, the Boolean default.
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

    ''' <summary>
    ''' Builds one SQL string from three groups of SELECTs joined by UNION ALL, then binds the
    ''' combined rows to grdReportsMy in a single query call.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim strSQL As String

            ' The first group has one branch per request table and picks requests submitted by
            ' gl_EmpID with status id 5. Alias E is the submitter's reporting manager, so From is
            ' the manager and To is the employee. LEFT JOINs keep a request even when its status
            ' or manager row is missing, and the missing names come back null.
            strSQL = "SELECT e.empName AS [From],Employee.empName AS [To],'Expense' AS [Approval For], seFromDate AS [From Date],seToDate AS [To Date],sysChild.syscName AS [Status] " & _
                     " FROM ((SubmitExpense  LEFT JOIN sysChild ON SubmitExpense.seStatus_syscID = sysChild.syscID) " & _
                     " LEFT JOIN Employee ON SubmitExpense.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE SubmitExpense.empID = " & gl_EmpID & " AND seStatus_syscID = " & 5 & "" & _
                     " UNION ALL  " & _
                     " SELECT e.empName AS [From],Employee.empName AS [To],'Timesheet' AS [Approval For], " & _
                     " stmFromDate AS [From Date],stmToDate AS [To Date],sysChild.syscName  AS [Status] " & _
                     " FROM ((SubmitTimesheet   LEFT JOIN sysChild ON SubmitTimesheet.stmStatus_syscID = SysChild.syscID) " & _
                     " LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE SubmitTimesheet.empID = " & gl_EmpID & " AND stmStatus_syscID = " & 5 & "" & _
                     " UNION ALL  " & _
                     " SELECT e.empName AS [From],Employee.empName AS [To],'Leave' AS [Approval For], " & _
                     " rlFromDate AS [From Date],rlToDate AS [To Date],sysChild.syscName AS [Status] " & _
                     " FROM ((RequestLeave   LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = SysChild.syscID) " & _
                     " LEFT JOIN Employee ON RequestLeave.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE RequestLeave.empID = " & gl_EmpID & " AND rlStatus_syscID = " & 5
            ' ForgotTimesheetRequest holds a single date, so ftrTimesheetDate fills both From Date
            ' and To Date.
            strSQL = strSQL & " UNION ALL  SELECT e.empName AS [From],Employee.empName AS [To],'Forgot Timesheet' AS [Approval For],ftrTimesheetDate AS [From Date], ftrTimesheetDate AS [To Date],sysChild.syscName AS [Status] " & _
            " FROM ((ForgotTimesheetRequest  LEFT JOIN SysChild ON ForgotTimesheetRequest.ftrStatus_syscID=sysChild.syscID) " & _
            " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID) LEFT JOIN Employee AS E ON e.empID = Employee.empReportingMngr_empID " & _
            " WHERE ForgotTimesheetRequest.empID = " & gl_EmpID & " AND ftrStatus_syscID = " & 5

            ' The second group is the manager's view: requests whose submitter reports to gl_EmpID
            ' with status id 4. From and To are swapped, so From is the submitter and To is the
            ' manager.
            strSQL = strSQL & " UNION ALL " & _
                     " SELECT Employee.empName AS [From],e.empName AS [To], 'Expense' AS [Approval For], seFromDate AS [From Date],seToDate AS [To Date], sysChild.syscName AS [Status] " & _
                     " FROM ((SubmitExpense  LEFT JOIN sysChild ON SubmitExpense.seStatus_syscID = sysChild.syscID) " & _
                     " LEFT JOIN Employee ON submitExpense.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE(Employee.empReportingMngr_empID = " & gl_EmpID & " AND seStatus_syscID = " & 4 & ")" & _
                     " UNION ALL  " & _
                     " SELECT Employee.empName AS [From],e.empName AS [To], 'Timesheet' AS [Approval For]," & _
                     " stmFromDate AS [From Date],stmToDate AS [To Date], sysChild.syscName  AS [Status] " & _
                     " FROM ((SubmitTimesheet  LEFT JOIN sysChild ON SubmitTimesheet.stmStatus_syscID = SysChild.syscID) " & _
                     " LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE(Employee.empReportingMngr_empID = " & gl_EmpID & " AND stmStatus_syscID = " & 4 & ")" & _
                     " UNION ALL  " & _
                     " SELECT Employee.empName AS [From],e.empName AS [To], 'Leave' AS [Approval For]," & _
                     " rlFromDate AS [From Date],rlToDate AS [To Date],sysChild.syscName  AS [Status] " & _
                     " FROM ((RequestLeave  LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = SysChild.syscID) " & _
                     " LEFT JOIN Employee ON RequestLeave.empID = Employee.empID) " & _
                     " LEFT JOIN Employee AS E ON  e.empID = Employee.empReportingMngr_empID " & _
                     " WHERE Employee.empReportingMngr_empID = " & gl_EmpID & " AND rlStatus_syscID = " & 4
            strSQL = strSQL & " UNION ALL  SELECT Employee.empName AS [From],e.empName AS [To],'Forgot Timesheet' AS [Approval For],ftrTimesheetDate AS [From Date], ftrTimesheetDate AS [To Date],sysChild.syscName AS [Status]  FROM (( ForgotTimesheetRequest  LEFT JOIN syschild ON ForgotTimesheetrequest.ftrStatus_syscID = syschild.syscID) " & _
            " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID) LEFT JOIN Employee AS E ON e.empID = Employee.empReportingMngr_empID " & _
            " WHERE Employee.empReportingMngr_empID = " & gl_EmpID & " AND ftrStatus_syscID = " & 4


            ' The last branch adds the employee's own forgot-timesheet requests with status id 6,
            ' but only while ftrModifiedDate is still null. For example, a status-6 row with a
            ' modified date set is left out.
            strSQL = strSQL & " UNION ALL  SELECT e.empName AS [From],Employee.empName AS [To],'Forgot Timesheet' AS [Approval For],ftrTimesheetDate AS [From Date], ftrTimesheetDate AS [To Date],sysChild.syscName AS [Status]" & _
            " FROM ((ForgotTimesheetRequest LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = Syschild.syscID)" & _
            " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID) LEFT JOIN Employee AS E on e.empID = Employee.empReportingMngr_empID" & _
            " WHERE ForgotTimesheetRequest.empID = " & gl_EmpID & " AND ftrStatus_syscID = " & 6 & " AND ftrModifiedDate IS NULL"
            ' The bracketed aliases name the columns that the grid receives from FillStatement.
            grdReportsMy.DataSource = clsDataStore.Access.FillStatement(strSQL)
        Catch ex As Exception
            ' If the query fails, the grid keeps its previous DataSource and only the message is
            ' shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub


    ''' <summary>
    ''' wp_Fill traps its own exceptions, so this handler sees only errors that escape it.
    ''' </summary>
    Private Sub frmPopup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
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
    ''' Reveals the reporting-manager controls when gl_EmpID has direct reports.
    ''' </summary>
    Private Sub wp_SetControl()
        Try
            Dim strSql As String
            Dim ldblAns As Long

            ' COUNT skips nulls, and the WHERE clause matches only gl_EmpID, so the result is the
            ' number of direct reports. For example, three employees whose empReportingMngr_empID
            ' equals gl_EmpID give 3.
            strSql = "SELECT COUNT(empReportingMngr_empID) FROM Employee WHERE empReportingMngr_empID = " & gl_EmpID
            ' IIf evaluates both arguments before choosing one. A DBNull result is read as 0, and
            ' any other value is converted to Long.
            ldblAns = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strSql)), 0, clsDataStore.Access.GetSingleValue(strSql))
            ' The controls are only switched on here. With 0 reports they keep whatever visibility
            ' they already had.
            If ldblAns > 0 Then
                lblRM.Visible = True
                grdReportRM.Visible = True
                ugbRM.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
