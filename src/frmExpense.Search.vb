' Runs the expense search for the form and fills its status filter. wp_Search picks a base SQL
' query by the form's module id, has ClsConditionBuilder add filters from the date pickers and the
' employee and status combos, and binds the result of clsDataStore.Access.FillStatement to the
' expense grid. wp_FillCboStatus leaves the status combo unselected, so a search run before a
' status is picked adds no status filter. Errors in either routine go to a message box instead of
' being thrown.
Option Explicit On

Imports System.IO

Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
#End Region

#Region "Subroutines and Functions"

    Private Sub wp_Search()
        'Purpose : To Search the Record based on the select conditions.
        Dim l_Query As String = ""
        Dim l_ConditionBuilder As New ClsConditionBuilder
        Dim strQueryConditions As String = ""
        Dim l_row As DataRow
        Dim l_dt As New DataTable
        Dim l_CondBuilder As New ClsConditionBuilder

        Try
            '***************Base Query************************
            Select Case wl_ModID
                Case 4
                    l_Query = "SELECT Expense.expID,Expense.empID,Expense.expDate, Expense.expTotalAmount,Employee.empName,Expense.expDescription,SysChild.syscName  FROM (Expense LEFT JOIN sysChild ON Expense.expstatus_syscID = sysChild.syscID)  LEFT JOIN Employee ON Expense.empID = Employee.empID  WHERE Expense.empID = " & ObjectForm.gl_EmpID & ""
                Case 20
                    l_Query = "SELECT Expense.expID,Expense.empID,Expense.expDate, Expense.expTotalAmount,Employee.empName,Expense.expDescription,SysChild.syscName  FROM (Expense LEFT JOIN sysChild ON Expense.expstatus_syscID = sysChild.syscID)  LEFT JOIN Employee ON Expense.empID = Employee.empID "
                Case 37
                    ' strQueryConditions is still empty here, so case 37 gets only a "WHERE " base
                    ' and its real query is built after the builder runs.
                    l_Query = "WHERE "
                    l_Query &= strQueryConditions
                Case 47
                    l_Query = "SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount, Employee.empName,Expense.expDescription, Syschild.syscName FROM (Expense " & _
                        " LEFT JOIN sysChild ON Expense.expStatus_syscID = syschild.syscID)" & _
                        " LEFT JOIN Employee ON Expense.empID = Employee.empID WHERE Employee.empReportingMngr_empID = " & ObjectForm.gl_EmpID
            End Select

            l_ConditionBuilder.BaseQuery = l_Query


            ' These three checks cover each combination of checked pickers: from only gives
            ' expDate >= from, to only gives expDate <= to, both give a closed range, and neither
            ' adds no date condition; .Date drops the time of day.
            If dtpSExpFromDate.Checked = True And dtpSToDate.Checked = False Then
                l_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanOrEquals, ClsConditionBuilder.DataType.DateType, dtpSExpFromDate.Value.Date, Nothing, True)
            End If

            If dtpSExpFromDate.Checked = False And dtpSToDate.Checked = True Then
                l_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.LessThanOrEquals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True)
            End If

            If dtpSExpFromDate.Checked = True And dtpSToDate.Checked = True Then
                l_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanOrEquals, ClsConditionBuilder.DataType.DateType, dtpSExpFromDate.Value.Date, Nothing, True)
                l_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.LessThanOrEquals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True)
            End If

            ' An unselected combo returns Nothing, so leaving it blank searches every employee or
            ' every status.
            If Not IsNothing(cboSEmployee.SelectedValue) Then
                l_ConditionBuilder.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSEmployee.SelectedValue, Nothing, True)
            End If

            If Not IsNothing(cboStatus.SelectedValue) Then
                l_ConditionBuilder.Add("expStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)
            End If
            ' GetQuery joins the base query with the added conditions; apart from case 37 this
            ' string is run unchanged.
            l_Query = l_ConditionBuilder.GetQuery()

            Select Case wl_ModID
                Case 37
                    ' The builder output begins with the "WHERE " placeholder set above. Dropping
                    ' its first five characters leaves just the conditions. They are then appended
                    ' to the WHERE of both UNION branches, so the same filters apply to
                    ' project members' claims and to the user's own.
                    strQueryConditions = l_Query.Remove(0, 5)

                    ' The IN subquery collects employees on projects whose Project.empID is the
                    ' current user; UNION also drops rows both halves return, so the user's own
                    ' claim on such a project is listed once.
                    l_Query = "SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount, Employee.empName, Expense.expDescription, syschild.syscName " &
                            " FROM (Expense " &
                            " LEFT JOIN sysChild ON Expense.expstatus_syscID = syschild.syscID)" &
                            " LEFT JOIN Employee ON Expense.empID = Employee.empID " &
                            " WHERE Expense.empID IN (SELECT DISTINCT(EmployeeProject.empID)" &
                            " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" &
                            " WHERE Project.empID = " & ObjectForm.gl_EmpID & ")" & strQueryConditions &
                            "  UNION " &
                            " SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount, Employee.empName, Expense.expDescription, syschild.syscName " &
                            " FROM (Expense " &
                            " LEFT JOIN sysChild ON Expense.expstatus_syscID = syschild.syscID)" &
                            " LEFT JOIN Employee ON Expense.empID = Employee.empID " &
                            " WHERE Expense.empID = " & ObjectForm.gl_EmpID & " " & strQueryConditions

            End Select

            ' The returned table replaces the grid's data source; if anything above throws, the
            ' grid keeps its previous rows.
            grdExpense.DataSource = clsDataStore.Access.FillStatement(l_Query)

        Catch l_Exe As Exception
            MsgBox(l_Exe.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillCboStatus()
        'Purpose : To populate the cboStatus by getting the requried data.
        Dim l_Query As String
        Try
            ' Rows with syspID 2 supply the status choices, and their syscID values are what
            ' wp_Search compares with expStatus_syscID.
            l_Query = "SELECT syscID,syscName FROM sysChild " & _
                        " WHERE syspID = " & 2
            cboStatus.DataSource = clsDataStore.Access.FillStatement(l_Query)
            cboStatus.ValueMember = "syscID"
            cboStatus.DisplayMember = "syscName"
            ' Binding selects the first row, so the selection is cleared to keep SelectedValue
            ' Nothing until the user picks a status.
            If cboStatus.Items.Count > 0 Then
                cboStatus.SelectedIndex = -1
            End If
        Catch l_Exe As Exception
            MsgBox(l_Exe.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Function wf_GetDMSPath() As String
        'Purpose: To get the Path of the stored files from the DMS.
        Dim l_ConfigExists As Boolean
        Dim l_ConfigPath As String
        Dim l_Path As String = ""
        Try
        Catch l_Exe As Exception
            MsgBox(l_Exe.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return l_Path
    End Function
#End Region


End Class
