Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "SaveButton"
    ''' <summary>
    ''' Writes the loaded expense (wl_ExpID) and its four child tables back to the database in one
    ''' transaction. Each child table is handled the same way: a row flagged IsDeleted with an id
    ''' above 0 is deleted. A deleted row with id 0 was never saved, so it is skipped. A kept row
    ''' with id 0 is inserted, and a kept row with a positive id is updated. On any failure the
    ''' transaction is rolled back and the exception is rethrown to the caller.
    ''' </summary>
    Public Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ldt_date As String
        Dim wl_Proj As Int64
        Dim wl_Wrk As Int64
        Dim wl_ts As Int64
        Dim wl_st As Int64
        Dim ws_des As String
        Dim ws_lexNotes As String
        Dim ws_Ftp_name As String
        Dim Tran As New clsDataStore.Access.Transaction
        Dim SQLFilter As New ClsConditionBuilder
        Dim lst_FtpDelete As New System.Collections.Generic.List(Of String)
        Try

            Dim ws_Notes As String
            Dim ws_SQL As String
            Dim ldr_Data As DataRow
            Dim ldr_data1 As DataRow
            Dim ldr_data2 As DataRow
            Dim ldr_data3 As DataRow
            ' The date is formatted as yyyy-MM-dd text, so the SQL literal does not depend on the
            ' user's regional date format. The same string is reused below to match Timesheet rows
            ' on tmDate.
            ldt_date = Format(dtpExpDate.Value.Date, "yyyy-MM-dd")
            ' An empty combo selection is stored as id 0 rather than NULL. For example, choosing
            ' project 12 gives wl_Proj = 12, and no selection gives 0. The same rule applies to
            ' work, task and subtask below.
            If cboProject.SelectedValue = Nothing Then
                wl_Proj = 0
            Else
                wl_Proj = CLng(cboProject.SelectedValue)
            End If

            If cboWork.SelectedValue = Nothing Then
                wl_Wrk = 0
            Else
                wl_Wrk = CLng(cboWork.SelectedValue)
            End If

            If cboTask.SelectedValue = Nothing Then
                wl_ts = 0
            Else
                wl_ts = CLng(cboTask.SelectedValue)
            End If

            If cboSubtask.SelectedValue = Nothing Then
                wl_st = 0
            Else
                wl_st = CLng(cboSubtask.SelectedValue)
            End If

            ' Single quotes are doubled so the note stays inside its quoted SQL literal. For
            ' example, O'Neil becomes O''Neil. A blank or all-space note is saved as an empty
            ' string.
            If Trim(txtNote.Text) = "" Then
                ws_des = ""
            Else
                ws_des = Trim(txtNote.Text.Replace("'", "''"))
            End If
            ' The transaction starts only after all form values are read. Every statement from
            ' here until CommitTransaction succeeds or fails together.
            Tran.BeginTransaction()

            ' wd_TotAmt is written with InvariantCulture so the decimal separator is always a
            ' point. For example, 12.5 stays 12.5 and not 12,5, which would add an extra comma to
            ' the SET list. The employee is always the logged-in gl_EmpID.
            ws_SQL = "UPDATE Expense SET " _
                     & "expDate = '" & ldt_date & "', " _
                     & "expDescription = '" & ws_des & "'," _
                     & "expTotalAmount = " & wd_TotAmt.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                     & "empID = " & gl_EmpID & "," _
                     & "pmID = " & wl_Proj & "," _
                     & "wmID = " & wl_Wrk & ", " _
                     & "tsID = " & wl_ts & "," _
                     & "stsID = " & wl_st & " " _
                     & "WHERE expID = " & wl_ExpID
            Tran.UpdateStatement(ws_SQL)

            'Update Expense Id In Table Timesheet

            ws_SQL = "UPDATE Timesheet SET " _
                    & "expID = " & wl_ExpID & ""
            ' The Timesheet update gets its filter from ClsConditionBuilder. It adds conditions on
            ' tmDate (the expense date) and empID (the current employee), and GetQuery returns the
            ' finished statement. Every matching Timesheet row is then linked to this expense id.
            SQLFilter.BaseQuery = ws_SQL

            SQLFilter.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals,
                          ClsConditionBuilder.DataType.DateType, ldt_date, Nothing, True)
            SQLFilter.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals,
                          ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ws_SQL = SQLFilter.GetQuery
            Tran.UpdateStatement(ws_SQL)


            'Update Expense Detail Table 
            For Each ldr_Data In odt_ExpDetail.Rows
                ' The IsDeleted flag marks rows removed in the form. Only rows already in the
                ' database (exdID > 0) need a DELETE. A row with exdID 0 was added and removed
                ' before any save, so nothing is sent for it.
                If ldr_Data.Item("IsDeleted") = True Then
                    If ldr_Data.Item("exdID") > 0 Then
                        ws_SQL = "DELETE FROM ExpenseDetail WHERE exdID = " & ldr_Data.Item("exdID")
                        Tran.DeleteStatement(ws_SQL)
                    End If
                Else
                    ' Rows with a negative exdID match neither branch and are left untouched.
                    If ldr_Data.Item("exdID") = 0 Then
                        ws_Notes = ldr_Data.Item("exdDescription")
                        ws_Notes = ws_Notes.Replace("'", "''")
                        ws_SQL = "INSERT INTO ExpenseDetail" _
                                & "(expID,exdType_usrcID,exdDescription,exdAmount) " _
                                & " VALUES(" & wl_ExpID & ","
                        ws_SQL = ws_SQL & ldr_Data.Item("exdType_usrcID") & "," & " '" & ws_Notes & "',"
                        ' The amount is converted with InvariantCulture for the same decimal-point
                        ' reason as the total amount above.
                        ws_SQL = ws_SQL & "" & Convert.ToString(ldr_Data.Item("exdAmount"), System.Globalization.CultureInfo.InvariantCulture) & ")"
                        Tran.InsertStatement(ws_SQL)
                    ElseIf ldr_Data.Item("exdID") > 0 Then
                        ws_Notes = ldr_Data.Item("exdDescription")
                        ws_Notes = ws_Notes.Replace("'", "''")
                        ws_SQL = "UPDATE ExpenseDetail SET " _
                                 & " exdType_usrcID = " & ldr_Data.Item("exdType_usrcID") & "," _
                                 & " exdDescription = '" & ws_Notes & "'," _
                                 & " exdAmount = " & Convert.ToString(ldr_Data.Item("exdAmount"), System.Globalization.CultureInfo.InvariantCulture) & "" _
                                 & " WHERE exdID = " & ldr_Data.Item("exdID")
                        Tran.UpdateStatement(ws_SQL)
                    End If
                End If
            Next

            'Update Link Expense Table 
            For Each ldr_data1 In odt_ExpLink.Rows
                ' Link rows follow the same id rule as detail rows. File path, file name and notes
                ' all have their quotes doubled before being embedded.
                If ldr_data1("IsDeleted") = True Then
                    If ldr_data1("lexID") > 0 Then
                        ws_SQL = "DELETE FROM LinkExpense WHERE lexID = " & ldr_data1("lexID")
                        Tran.DeleteStatement(ws_SQL)
                    End If
                Else
                    If ldr_data1("lexID") = 0 Then
                        ws_lexNotes = ldr_data1("lexNotes")
                        ws_lexNotes = ws_lexNotes.Replace("'", "''")
                        ws_SQL = "INSERT INTO LinkExpense" _
                                   & "(expID,lexFilePath,lexFileName,lexNotes)" _
                                   & "VALUES(" & wl_ExpID _
                                   & "," & "'" & ldr_data1("lexFilePath").ToString().Replace("'", "''") & "'," _
                                   & "'" & ldr_data1("lexFileName").ToString().Replace("'", "''") & "','" & ws_lexNotes & "')"
                        Tran.InsertStatement(ws_SQL)
                    ElseIf ldr_data1("lexID") > 0 Then
                        ws_lexNotes = ldr_data1("lexNotes")
                        ws_lexNotes = ws_lexNotes.Replace("'", "''")
                        ws_SQL = "UPDATE LinkExpense SET " _
                        & " lexFilePath = '" & ldr_data1("lexFilePath").ToString().Replace("'", "''") & "'," _
                        & " lexFileName = '" & ldr_data1("lexFileName").ToString().Replace("'", "''") & "'," _
                        & " lexNotes = '" & ws_lexNotes & "'" _
                        & " WHERE lexID = " & ldr_data1("lexID")
                        Tran.UpdateStatement(ws_SQL)
                    End If
                End If
            Next

            'Update AttachmentExpense Table 
            For Each ldr_data2 In odt_ExpAttmnt.Rows

                If ldr_data2("IsDeleted") = True Then
                    If ldr_data2("aexID") > 0 Then
                        ws_SQL = "DELETE FROM AttachmentExpense WHERE aexID = " & ldr_data2("aexID")
                        Tran.DeleteStatement(ws_SQL)
                        ' When a saved attachment row is deleted, wp_DeleteDMS is called with its
                        ' file name. This happens while the transaction is still open, so a later
                        ' rollback restores the row but not the effect of this call.
                        wp_DeleteDMS(ldr_data2("aexFileName"))
                    End If
                Else
                    If ldr_data2("aexID") = 0 Then
                        ' ws_FileName and ws_FileFrom are set on the form before wp_DMS is called,
                        ' because wp_DMS takes no arguments. Note that aexFilePath is not stored
                        ' in AttachmentExpense; only the file name and notes are.
                        ws_FileName = ldr_data2("aexFileName")
                        ws_FileFrom = ldr_data2("aexFilePath")
                        ws_Notes = ldr_data2("aexNotes")
                        ws_Notes = ws_Notes.Replace("'", "''")
                        ws_SQL = "INSERT INTO AttachmentExpense" _
                        & "(expID,aexFileName,aexNotes)" _
                        & " VALUES(" & wl_ExpID & "," & "'" & ldr_data2("aexFileName").ToString().Replace("'", "''") & "'," _
                        & "'" & ws_Notes & "')"
                        Tran.InsertStatement(ws_SQL)

                        ' wp_DMS runs right after the insert is queued, inside the open
                        ' transaction.
                        wp_DMS()

                    ElseIf ldr_data2("aexID") > 0 Then
                        ws_Notes = ldr_data2("aexNotes")
                        ws_Notes = ws_Notes.Replace("'", "''")
                        ws_SQL = "UPDATE AttachmentExpense SET " _
                        & " aexFileName = '" & ldr_data2("aexFileName").ToString().Replace("'", "''") & "'," _
                        & " aexNotes = '" & ws_Notes & "'" _
                        & " WHERE aexID = " & ldr_data2("aexID")
                        ' Updating an existing attachment changes only its stored name and notes.
                        ' wp_DMS is not called again.
                        Tran.UpdateStatement(ws_SQL)

                    End If
                End If
            Next

            'Update FTPExpense  Table 
            For Each ldr_data3 In odt_FTP.Rows
                ' FTP file names of deleted rows are only collected here. The remote files are
                ' deleted after the commit, so a rollback never leaves a row pointing at a file
                ' that is gone. Existing FTP rows that are not deleted have no update branch and
                ' are left as they are.
                If ldr_data3("IsDeleted") = True Then
                    If ldr_data3("fexID") > 0 Then
                        ws_Ftp_name = ldr_data3("fexFileName")
                        ws_SQL = "DELETE FROM FtpExpense WHERE fexID = " & ldr_data3("fexID")
                        Tran.DeleteStatement(ws_SQL)
                        lst_FtpDelete.Add(ws_Ftp_name)
                    End If
                Else

                    If ldr_data3("fexID") = 0 Then
                        ws_Ftp_name = ldr_data3("fexFileName")
                        ws_SQL = "INSERT INTO FtpExpense" _
                                  & "(expID,fexFileName,fexNotes,fexFilesize) " _
                                  & " VALUES(" & wl_ExpID & "," _
                                  & "'" & ldr_data3("fexFileName").ToString().Replace("'", "''") & "'," _
                                  & "'" & ldr_data3("fexNotes").ToString().Replace("'", "''") & "'," _
                                  & "" & Convert.ToString(ldr_data3("fexFilesize"), System.Globalization.CultureInfo.InvariantCulture) & ")"

                        Tran.InsertStatement(ws_SQL)
                        ' The upload uses the row's fexFilePath, which is not saved to FtpExpense.
                        ' It runs before the commit, so an uploaded file stays on the server even
                        ' if a later statement triggers a rollback.
                        wp_Upload_File_On_FTP(ldr_data3("fexFilePath"))

                    End If
                End If
            Next
            ' Only after a successful commit are the FTP files collected in lst_FtpDelete removed.
            Tran.CommitTransaction()
            For Each ws_DelName As String In lst_FtpDelete
                wp_DeleteFileFrom_FTP(ws_DelName)
            Next
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' The rollback undoes every statement queued above. Rethrowing lets btnSave_Click show
            ' the message and skip clearing the form, so the user's input is kept.
            Tran.RollbackTransaction()
            Throw
        End Try
    End Sub
#End Region
#Region "Fill Datagrid"
    ''' <summary>
    ''' Rebinds grdExpense with an expense list chosen by wl_ModID. Each query returns the same
    ''' columns, with status names taken from sysChild. A wl_ModID value other than 4, 20, 37 or 47
    ''' leaves the grid as it was. Errors are shown in a message box and not rethrown.
    ''' </summary>
    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ws_sql As String
        Dim ws_Str As String = ""
        Dim dt_Fill As DataTable
        dt_Fill = New DataTable
        Dim QryFilter As New ClsConditionBuilder
        Try

            Select Case wl_ModID
                ' With wl_ModID 4, only the current employee's expenses are listed, ordered by
                ' date.
                Case Is = 4
                    ws_sql = "SELECT Expense.expID,Expense.empID,Expense.expDate," _
                           & " Expense.expTotalAmount,Employee.empName,Expense.expDescription," _
                           & "SysChild.syscName " _
                         & " FROM (Expense LEFT JOIN sysChild ON Expense.expstatus_syscID = sysChild.syscID) " _
                         & " LEFT JOIN Employee ON Expense.empID = Employee.empID " _
                         & " WHERE Expense.empID = " & gl_EmpID & " ORDER BY expDate"
                    'Filling Datagrid with table
                    grdExpense.DataSource = clsDataStore.Access.FillStatement(ws_sql)
                ' With wl_ModID 20 there is no WHERE clause, so every employee's expenses are
                ' listed.
                Case Is = 20
                    ws_sql = "SELECT Expense.expID,Expense.empID,Expense.expDate," _
                           & " Expense.expTotalAmount,Employee.empName,Expense.expDescription," _
                           & "SysChild.syscName " _
                         & " FROM (Expense LEFT JOIN sysChild ON Expense.expstatus_syscID = sysChild.syscID) " _
                         & " LEFT JOIN Employee ON Expense.empID = Employee.empID " _
                         & " ORDER BY expDate"

                    grdExpense.DataSource = clsDataStore.Access.FillStatement(ws_sql)
                ' With wl_ModID 37, the list combines two sets. The first is expenses of employees
                ' assigned (through EmployeeProject) to projects whose Project.empID is the
                ' current employee. The second is the current employee's own expenses. UNION
                ' removes duplicates, so an expense in both sets appears once.
                Case Is = 37
                    ws_sql = "SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount," _
                     & " Employee.empName,Expense.expDescription, syschild.syscName " _
                     & " FROM (Expense " _
                     & " LEFT JOIN sysChild ON Expense.expstatus_syscID = syschild.syscID) " _
                     & " LEFT JOIN Employee ON Expense.empID = Employee.empID " _
                     & " WHERE Expense.empID IN (SELECT DISTINCT(EmployeeProject.empID) FROM EmployeeProject " _
                     & " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " _
                     & " WHERE Project.empID = " & gl_EmpID & ")" _
                     & " UNION " _
                     & "SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount," _
                     & " Employee.empName, Expense.expDescription, syschild.syscName" _
                     & " FROM (Expense " _
                     & " LEFT JOIN sysChild ON Expense.expstatus_syscID = syschild.syscID)" _
                     & " LEFT JOIN Employee ON Expense.empID = Employee.empID " _
                     & " WHERE Expense.empID = " & gl_EmpID

                    ws_sql = ws_sql & ws_Str
                    grdExpense.DataSource = clsDataStore.Access.FillStatement(ws_sql)
                ' With wl_ModID 47, expenses of employees whose reporting manager is the current
                ' employee are listed.
                Case Is = 47
                    ws_sql = "SELECT Expense.expID,Expense.empID,Expense.expDate,Expense.expTotalAmount," _
                            & " Employee.empName,Expense.expDescription, Syschild.syscName" _
                            & " FROM (Expense " _
                            & " LEFT JOIN sysChild ON Expense.expStatus_syscID = syschild.syscID)" _
                            & " LEFT JOIN Employee ON Expense.empID = Employee.empID" _
                            & " WHERE Employee.empReportingMngr_empID = " & gl_EmpID
                    grdExpense.DataSource = clsDataStore.Access.FillStatement(ws_sql)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ws_sql = Nothing
        End Try
    End Sub
#End Region
#Region "Retrieve"
    ''' <summary>
    ''' Loads expense wl_ExpID into the form controls, then fills the four child tables that wp_Edit
    ''' later walks. Rows loaded here come back with ids above 0, so on save they are updated or
    ''' deleted, never inserted again. If no header row is found, the controls are left unchanged
    ''' but the child tables are still filled.
    ''' </summary>
    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ws_sql As String
        Dim dt_Ret As DataTable
        dt_Ret = New DataTable
        Try
            ws_sql = "SELECT expID,empName,expDate,expDescription,expTotalAmount," _
                    & " pmID,wmID,tsID,stsID,expStatus_SyscID " _
                    & " FROM Expense LEFT JOIN Employee ON Expense.empID = Employee.empID " _
                    & " WHERE expID = " & wl_ExpID
            clsDataStore.Access.FillStatement(ws_sql, dt_Ret)
            If dt_Ret.Rows.Count > 0 Then
                If dt_Ret.Rows(0).IsNull("empName") Then
                    txtEmpName.Text = ""
                Else
                    txtEmpName.Text = dt_Ret.Rows(0)("empName")
                End If
                If dt_Ret.Rows(0).IsNull("expDate") Then
                    dtpExpDate.Value = gdt_SQLDate
                Else
                    dtpExpDate.Value = dt_Ret.Rows(0)("expDate")
                End If
                If dt_Ret.Rows(0).IsNull("expDescription") Then
                    txtNote.Text = ""
                Else
                    txtNote.Text = dt_Ret.Rows(0)("expDescription")
                End If
                ' A NULL total only changes the label. wd_TotAmt keeps whatever value it already
                ' had, and wp_Edit writes that value back.
                If dt_Ret.Rows(0).IsNull("expTotalAmount") Then
                    lblTotalAmount.Text = "Total Amount : 0"
                Else
                    wd_TotAmt = dt_Ret.Rows(0)("expTotalAmount")
                    lblTotalAmount.Text = "Total Amount : " & wd_TotAmt
                End If
                If dt_Ret.Rows(0).IsNull("PMID") Then
                    cboProject.SelectedValue = 0
                Else
                    ' wp_FillCboWork runs between setting the project and setting cboWork. As a
                    ' result, the work value is assigned only after that call.
                    cboProject.SelectedValue = dt_Ret.Rows(0)("PMID")
                    wp_FillCboWork()
                End If
                If dt_Ret.Rows(0).IsNull("WMID") Then
                    cboWork.SelectedValue = 0
                Else
                    cboWork.SelectedValue = dt_Ret.Rows(0)("WMID")
                End If
                If dt_Ret.Rows(0).IsNull("tsID") Then
                    cboTask.SelectedValue = 0
                Else
                    ' In the same way, wp_FillCboSubTask runs before cboSubtask is assigned.
                    cboTask.SelectedValue = dt_Ret.Rows(0)("tsID")
                    wp_FillCboSubTask()
                End If
                If dt_Ret.Rows(0).IsNull("stsID") Then
                    cboSubtask.SelectedValue = 0
                Else
                    cboSubtask.SelectedValue = dt_Ret.Rows(0)("stsID")
                End If

                'status of expense
                If dt_Ret.Rows(0).IsNull("expStatus_SyscID") Then
                    ' A NULL status is kept as 0 in wl_Status.
                    wl_Status = 0
                Else
                    wl_Status = dt_Ret.Rows(0)("expStatus_SyscID")
                End If
            End If


            'Fill Expense Detail Table
            ws_sql = "SELECT exdID,expID,exdType_usrcID,usrChild.usrcName AS [ExpName]," _
                   & "exdDescription,exdAmount " _
                   & " FROM ExpenseDetail" _
                   & " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID" _
                   & " WHERE expID = " & wl_ExpID
            ' The results go straight into the form's own tables: odt_ExpDetail here, then
            ' odt_ExpLink, odt_ExpAttmnt and odt_FTP. These are the same objects that wp_Edit
            ' iterates.
            clsDataStore.Access.FillStatement(ws_sql, odt_ExpDetail)

            'Fill Link expense
            ws_sql = "SELECT lexID,expID,lexFilePath,lexFileName," _
                   & "lexNotes " _
                   & " FROM LinkExpense" _
                   & " WHERE expID = " & wl_ExpID

            clsDataStore.Access.FillStatement(ws_sql, odt_ExpLink)

            'Fill AttachmentExpense table
            ws_sql = "SELECT aexID,expID,aexFileName," _
                     & "aexNotes " _
                     & " FROM AttachmentExpense" _
                     & " WHERE expID = " & wl_ExpID
            clsDataStore.Access.FillStatement(ws_sql, odt_ExpAttmnt)
            'Fill attachment FTP EXPENSE table
            ws_sql = "SELECT fexID,expID,fexFileName," _
                     & "fexNotes,fexFilesize " _
                     & " FROM FtpExpense" _
                     & " WHERE expID = " & wl_ExpID
            clsDataStore.Access.FillStatement(ws_sql, odt_FTP)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region
#Region "Form Load"
    ''' <summary>
    ''' The setup order matters. FTP and rights checks run first, then the tables, grid, combo lists
    ''' and control states are set up. Finally, the date picker is capped at gdt_SQLDate so no later
    ''' expense date can be chosen. The wait cursor is reset after the Catch, so it is restored even
    ''' when setup fails.
    ''' </summary>
    Private Sub frmExpense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_IsFTPEnabled() ' check ftp system
            wp_CheckRightsOnLoad()
            wp_DataTable()
            wp_Fill()
            wp_FillCboStatus()
            wp_AddTblStyles()
            wp_FillCboProject()
            wp_FillCboEmployee()
            wp_FillCboTask()
            wp_SetControlEdition()
            ' MaxDate is set before Value, so the default date of gdt_SQLDate is always within
            ' range.
            dtpExpDate.MaxDate = gdt_SQLDate
            dtpExpDate.Value = gdt_SQLDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
#Region "Form Closed"

    Private Sub frmExpense_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the reference to this form kept in objfrmExpense once the form is closed.
            objfrmExpense = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region
#Region "Click New Button"

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clearing the form and the grid selection prepares for a new entry.
            wp_Clear()
            grdExpense.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
#Region "Save Button"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Saving happens only when wf_Isvalid passes. wl_ExpID 0 means no expense is loaded,
            ' so wp_Add runs; otherwise wp_Edit updates the loaded one. After a successful save
            ' the form is cleared and the grid is reloaded. If an exception is raised, both steps
            ' are skipped and the message is shown.
            If wf_Isvalid() Then
                If wl_ExpID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Clear()
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
#Region "Delete Button"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Any exception from wp_Delete is shown in a message box, and the cursor is still
            ' reset afterwards.
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region


End Class
