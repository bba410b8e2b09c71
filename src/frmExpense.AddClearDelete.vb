Imports Infragistics
Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster

    '----------------------------------------------------------------------------------------------------------
    '//Variable Declaration
    '----------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------------------------------
    '//DataTable Declaration
    '----------------------------------------------------------------------------------------------------------

    Public Property LoadExpDetail() As Long
        Get
            ' LoadExpDetail reads and writes wl_ModID. That module number decides which branch
            ' wp_Clear takes for the employee name, how wp_AddTblStyles lays out the expense grid,
            ' and which mode the project and work screens open in.
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only if two checks pass. First, when the status is not 5, the chosen date must
    ''' not fall inside an expense period this employee has already submitted. Second, the detail
    ''' grid must hold at least one row. A failed date check shows a message and returns at once. A
    ''' failed grid check marks the grid instead. Any exception is shown and gives False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Dim lb_Check As Boolean
        Dim ldt_DataSet As New DataTable
        Dim la_Class As New ClsConditionBuilder
        Dim ls_Query, ls_SQLDate As String
        Dim ls_FromDate, ls_ToDate As String
        Try

            lb_Check = True
            ls_SQLDate = Format(dtpExpDate.Value.Date, "yyyy-MM-dd")

            '----------------------------------------------------------------------------------------------------------
            '//Check If The Date Already Available In SubmitExpense Table
            '----------------------------------------------------------------------------------------------------------
            If wl_Status = 0 Or Not wl_Status = 5 Then
                ' This lookup runs whenever wl_Status is anything other than 5, so a status-5
                ' expense skips the submitted-period check.
                ls_Query = "SELECT seID,seFromDate,seToDate FROM SubmitExpense "
                la_Class.BaseQuery = ls_Query
                ' Together with the next condition, this finds a period where seFromDate <= date
                ' <= seToDate. For example, a period from the 1st to the 15th of a month matches
                ' the 10th and the 15th, but not the 16th.
                la_Class.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpExpDate.Value.Date, Nothing, True)
                la_Class.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpExpDate.Value.Date, Nothing, True)
                ' Only periods submitted by the employee in gl_EmpID count, so another employee's
                ' period on the same date does not block the save.
                la_Class.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = la_Class.GetQuery
                clsDataStore.Access.FillStatement(ls_Query, ldt_DataSet)

                ' If several periods match, only the first row's bounds go into the message. A
                ' null bound is printed as empty text rather than causing an error.
                If ldt_DataSet.Rows.Count > 0 Then
                    If ldt_DataSet.Rows(0).IsNull("seFromDate") Then
                        ls_FromDate = ""
                    Else
                        ls_FromDate = ldt_DataSet.Rows(0).Item("seFromDate")
                    End If

                    If ldt_DataSet.Rows(0).IsNull("seToDate") Then
                        ls_ToDate = ""
                    Else
                        ls_ToDate = ldt_DataSet.Rows(0).Item("seToDate")
                    End If

                    ' The early return stops validation here, so the detail-grid check below does
                    ' not run and its error icon is left as it was.
                    MsgBox("Expense already submitted from " & ls_FromDate & " To " & ls_ToDate, MsgBoxStyle.Critical, "TimeTracker")
                    lb_Check = False
                    Return lb_Check
                End If
            End If

            ' An expense with no detail lines is rejected. The count is taken from the grid's
            ' rows, not from odt_ExpDetail.
            If grdExpDetails.RowCount = 0 Then
                lb_Check = False
                ' Besides setting the error icon on the grid, focus moves to the add button and
                ' the Expense tab is selected, so the user lands where a line can be added.
                epExpense.SetError(grdExpDetails, "Please add an Expense details")
                btnAddExpense.Focus()
                utcExpense.Tabs("Expense").Selected = True
            Else
                ' Clearing the error text removes an icon left by an earlier failed check.
                epExpense.SetError(grdExpDetails, "")
            End If
            If lb_Check Then
                lb_Check = True
                Return lb_Check
            Else
                lb_Check = False
            End If
            Return lb_Check

        Catch ex As Exception
            lb_Check = False
            Call MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lb_Check
    End Function

    ''' <summary>
    ''' Saves one expense and all its child rows in a single transaction. The steps are: read the
    ''' combo values, begin the transaction, insert the Expense header to obtain its id, stamp that
    ''' id on the employee's Timesheet rows for the date, insert every non-deleted detail, link,
    ''' attachment and transfer row, then commit. On any exception the work is rolled back, wl_ExpID
    ''' goes back to 0 and the exception is rethrown to the caller.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ll_ProjID, ll_SubtaskID, ll_TaskID, ll_WorkID As Long
        Dim ls_udi_code, ls_ExpID, ls_ExpDate, ls_ExseDet, ls_ModID As String
        Dim la_Transaction As New clsDataStore.Access.Transaction
        Dim la_Class As New ClsConditionBuilder
        Dim ldr_ExpDetail As DataRow
        Dim ldr_ExpLink As DataRow
        Dim ldr_ExpAttmnt As DataRow
        Dim ldr_FTP As DataRow
        Try
            '----------------------------------------------------------------------------------------------------------
            '//Variable Inializating
            '----------------------------------------------------------------------------------------------------------
            ls_ExpDate = Format(dtpExpDate.Value.Date, "yyyy-MM-dd")
            '----------------------------------------------------------------------------------------------------------
            '//Fetching value of Comboboxes
            '----------------------------------------------------------------------------------------------------------
            If cboProject.SelectedValue = Nothing Then
                ' An empty selection is stored as 0. The work, task and subtask ids below follow
                ' the same rule.
                ll_ProjID = 0
            Else
                ll_ProjID = cboProject.SelectedValue
            End If

            If cboWork.SelectedValue = Nothing Then
                ll_WorkID = 0
            Else
                ll_WorkID = cboWork.SelectedValue
            End If

            If cboTask.SelectedValue = Nothing Then
                ll_TaskID = 0
            Else
                ll_TaskID = cboTask.SelectedValue
            End If

            If cboSubtask.SelectedValue = Nothing Then
                ll_SubtaskID = 0
            Else
                ll_SubtaskID = cboSubtask.SelectedValue
            End If

            ' The note is trimmed and each single quote is doubled so the text fits inside a
            ' quoted SQL literal. For example, it's becomes it''s.
            If Trim(txtNote.Text) = "" Then
                ls_udi_code = ""
            Else
                ls_udi_code = Trim(txtNote.Text.Replace("'", "''"))
            End If
            '----------------------------------------------------------------------------------------------------------
            '//Start Transaction
            '----------------------------------------------------------------------------------------------------------
            la_Transaction.BeginTransaction()

            '----------------------------------------------------------------------------------------------------------
            '//Insert Data into Expense
            '----------------------------------------------------------------------------------------------------------
            ls_ExpID = "INSERT INTO Expense(expDate,expDescription,expTotalAmount,empID, pmID,wmID,tsID,stsID) VALUES('" & ls_ExpDate & "','" & ls_udi_code & "'," & wd_TotAmt.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & gl_EmpID & "," & ll_ProjID & "," & ll_WorkID & "," & ll_TaskID & "," & ll_SubtaskID & ")"
            ' The id returned here is kept in wl_ExpID and used as the key in every later
            ' statement, so this insert must come first. The total was written with
            ' InvariantCulture, so 12.5 goes out as 12.5 and never as 12,5 under any user culture.
            wl_ExpID = la_Transaction.InsertStatement(ls_ExpID)
            '----------------------------------------------------------------------------------------------------------
            '//Update the expID in Timesheet table
            '----------------------------------------------------------------------------------------------------------
            ls_ExpID = "UPDATE Timesheet SET expID = " & wl_ExpID & ""
            ' Every Timesheet row of this employee on the expense date gets the new expID, tying
            ' those entries to this expense.
            la_Class.BaseQuery = ls_ExpID
            la_Class.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_ExpDate, Nothing, True)
            la_Class.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ls_ExpID = la_Class.GetQuery
            la_Transaction.UpdateStatement(ls_ExpID)

            '----------------------------------------------------------------------------------------------------------
            '//Insert Data to the ExpenseDetail
            '----------------------------------------------------------------------------------------------------------
            For Each ldr_ExpDetail In odt_ExpDetail.Rows
                ' Rows flagged IsDeleted stay in the in-memory table. This check keeps them out of
                ' the database, and each loop below repeats it.
                If ldr_ExpDetail("IsDeleted") = False Then
                    ls_ExseDet = ldr_ExpDetail("exdDescription")
                    ls_ExseDet = ls_ExseDet.Replace("'", "''")
                    ls_ExpID = "INSERT INTO ExpenseDetail(expID,exdType_usrcID,exdDescription,exdAmount) " & _
                            " VALUES(" & wl_ExpID & "," & ldr_ExpDetail("exdType_usrcID") & "," & " '" & ls_ExseDet & "'," & "" & Convert.ToString(ldr_ExpDetail("exdAmount"), System.Globalization.CultureInfo.InvariantCulture) & ")"
                    ' The amount is converted with InvariantCulture for the same decimal-separator
                    ' reason as the header total.
                    la_Transaction.InsertStatement(ls_ExpID)
                End If
            Next
            '----------------------------------------------------------------------------------------------------------
            '//Insert Data to the Linkexpense
            '----------------------------------------------------------------------------------------------------------
            For Each ldr_ExpLink In odt_ExpLink.Rows
                If ldr_ExpLink("IsDeleted") = False Then
                    ' ls_ModID is reused here as a scratch string for the escaped notes.
                    ls_ModID = ldr_ExpLink("lexNotes")
                    ls_ModID = ls_ModID.Replace("'", "''")
                    ls_ExpID = "INSERT INTO LinkExpense(expID,lexFilePath,lexFileName,lexNotes)" & _
                                "VALUES(" & wl_ExpID & ",'" & Convert.ToString(ldr_ExpLink("lexFilePath")).Replace("'", "''") & "'," & "'" & Convert.ToString(ldr_ExpLink("lexFileName")).Replace("'", "''") & "','" & ls_ModID & "')"
                    la_Transaction.InsertStatement(ls_ExpID)
                End If
            Next
            '----------------------------------------------------------------------------------------------------------
            '//Insert Data to the Attachmentexpense
            '----------------------------------------------------------------------------------------------------------
            For Each ldr_ExpAttmnt In odt_ExpAttmnt.Rows
                If ldr_ExpAttmnt("IsDeleted") = False Then
                    ' ws_FileName and ws_FileFrom are form fields, overwritten for each attachment
                    ' row just before wp_DMS is called. wp_DMS takes no arguments.
                    ws_FileName = ldr_ExpAttmnt("aexFileName")
                    ws_FileFrom = ldr_ExpAttmnt("aexFilePath")
                    ls_ExpID = "INSERT INTO AttachmentExpense(expID,aexFileName,aexNotes) " & _
                                " VALUES(" & wl_ExpID & ",'" & Convert.ToString(ldr_ExpAttmnt("aexFileName")).Replace("'", "''") & "'," & "'" & _
                                Convert.ToString(ldr_ExpAttmnt("aexNotes")).Replace("'", "''") & "')"
                    la_Transaction.InsertStatement(ls_ExpID)
                    '----------------------------------------------------------------------------------------------------------
                    '//DMS Entry For Attachmentexpense
                    '----------------------------------------------------------------------------------------------------------
                    wp_DMS()
                End If
            Next

            '----------------------------------------------------------------------------------------------------------
            '//Insert Data to the FTPExpense
            '----------------------------------------------------------------------------------------------------------
            For Each ldr_FTP In odt_FTP.Rows
                If ldr_FTP("IsDeleted") = False Then
                    ls_ModID = ldr_FTP("fexFileName")
                    ls_ExpID = "INSERT INTO FtpExpense(expID,fexFileName,fexNotes,fexFilesize) " & _
                               " VALUES(" & wl_ExpID & ",'" & Convert.ToString(ldr_FTP("fexFileName")).Replace("'", "''") & "'," & "'" & _
                               Convert.ToString(ldr_FTP("fexNotes")).Replace("'", "''") & "'," & Convert.ToString(ldr_FTP("fexFilesize"), System.Globalization.CultureInfo.InvariantCulture) & ")"
                    ' Each transfer row is inserted and its file then uploaded from fexFilePath
                    ' before the next row is handled. If an upload throws, the Catch rolls back
                    ' every insert of this save.
                    la_Transaction.InsertStatement(ls_ExpID)
                    '----------------------------------------------------------------------------------------------------------
                    '//Uploading a File to ftp server
                    '----------------------------------------------------------------------------------------------------------
                    wp_Upload_File_On_FTP(ldr_FTP("fexFilePath"))
                End If
            Next

            '----------------------------------------------------------------------------------------------------------
            '//Commit Transaction
            '----------------------------------------------------------------------------------------------------------
            la_Transaction.CommitTransaction()

            '----------------------------------------------------------------------------------------------------------
            '//Commit Save Message
            '----------------------------------------------------------------------------------------------------------
            Call MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

        Catch ex As Exception
            ' The rollback undoes every statement since BeginTransaction. wl_ExpID is reset so the
            ' form does not keep an id that was never committed. Throw passes the original
            ' exception on unchanged.
            la_Transaction.RollbackTransaction()
            wl_ExpID = 0
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to a blank new-entry state. It zeroes the expense id and status, empties
    ''' the four child tables, resets the date to gdt_SQLDate, unselects the combos and blanks the
    ''' note and total. It then reloads the work and subtask lists and reapplies rights. Errors are
    ''' shown, not rethrown.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            wl_ExpID = 0
            wl_Status = 0
            ' DataTable.Clear removes rows but keeps columns and primary keys. The bound grids
            ' stay intact, and the Rows.Find lookups used by the delete buttons keep working.
            odt_ExpDetail.Clear()
            odt_ExpLink.Clear()
            odt_ExpAttmnt.Clear()
            odt_FTP.Clear()
            dtpExpDate.Value = gdt_SQLDate

            ' The index is set only when the combo has items. Each combo below follows the same
            ' guard.
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = -1
            End If
            If cboWork.Items.Count > 0 Then
                cboWork.SelectedIndex = -1
            End If
            If cboTask.Items.Count > 0 Then
                cboTask.SelectedIndex = -1
            End If
            If cboSubtask.Items.Count > 0 Then
                cboSubtask.SelectedIndex = -1
            End If

            ' Modules 4, 20, 37 and 47 all blank the employee name. Any other module leaves it as
            ' it is.
            Select Case wl_ModID
                Case 4
                    txtEmpName.Text = ""
                Case 20, 37, 47
                    txtEmpName.Text = ""
            End Select

            txtNote.Clear()
            lblTotalAmount.Text = "Total Amount : 0"
            epExpense.SetError(grdExpDetails, "")
            cboProject.Focus()
            ' Toolbar item 2 is taken by position. Since wl_Status was set to 0 above, the item is
            ' enabled on this path.
            If Not wl_Status = 5 Then
                tsExpense.Items(2).Enabled = True
            End If
            ' Works are refilled against the now-empty project selection, so the query runs with
            ' PMID 0.
            wp_FillCboWork()
            wp_FillCboSubTask()
            ' Rights are applied after the toolbar toggle above, so whatever they set is the final
            ' state.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            Call MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This method is used to delete record from table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        ' lo_Message is passed to CanDeleteStatements, and the outer Finally releases it on every
        ' exit path.
        Dim lo_Message As New Collection

        Dim ls_Query As String
        Dim la_Transaction As New clsDataStore.Access.Transaction
        Try
            Try
                ' A value of 0 means no expense is loaded. wp_Clear and a failed save both leave
                ' it at 0.
                If wl_ExpID = 0 Then
                    Call MsgBox("Please select an Expense to Delete", MsgBoxStyle.Exclamation, "About to delete")
                    Exit Sub
                End If

                If MessageBox.Show("Are you sure you want to Delete this Expense ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Nothing is deleted unless CanDeleteStatements returns True. Otherwise the
                    ' user is told the expense is in use.
                    If clsDataStore.Access.CanDeleteStatements(lo_Message) Then
                        la_Transaction.BeginTransaction()

                        ' All six statements share one transaction, so the header, its child rows
                        ' and the Timesheet unlink are committed together or not at all.
                        ls_Query = "DELETE FROM Expense WHERE expID = " & wl_ExpID
                        la_Transaction.DeleteStatement(ls_Query)
                        ls_Query = "DELETE FROM ExpenseDetail WHERE expID = " & wl_ExpID
                        la_Transaction.DeleteStatement(ls_Query)
                        ls_Query = "DELETE FROM AttachmentExpense WHERE expID = " & wl_ExpID
                        la_Transaction.DeleteStatement(ls_Query)
                        ls_Query = "DELETE FROM LinkExpense WHERE expID = " & wl_ExpID
                        la_Transaction.DeleteStatement(ls_Query)
                        ls_Query = "DELETE FROM FTPExpense WHERE expID = " & wl_ExpID
                        la_Transaction.DeleteStatement(ls_Query)
                        ' Timesheet rows are kept. Only their expID is set to NULL, which detaches
                        ' them from the deleted expense.
                        ls_Query = "UPDATE Timesheet SET expID = NULL WHERE expID = " & wl_ExpID
                        la_Transaction.UpdateStatement(ls_Query)

                        la_Transaction.CommitTransaction()

                        ' After the commit, the form is reset and wp_Fill reloads the list, so the
                        ' deleted expense no longer appears.
                        wp_Clear()
                        wp_Fill()

                    Else
                        Call MsgBox("Expense cannot be deleted  " & vbCrLf & "Expense already in used.", MsgBoxStyle.Critical, "TimeTracker")
                    End If
                Else
                    Exit Sub
                End If
                Exit Sub

            Catch ex As Exception
                ' On failure the transaction is rolled back and the error shown. The form is
                ' neither cleared nor refilled, so the expense stays loaded.
                la_Transaction.RollbackTransaction()
                Call MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End Try
        Finally
            lo_Message = Nothing

        End Try
    End Sub

End Class
