Imports System.Data.OleDb

''' <summary>
''' The requester side of ForgotTimesheetRequest: the user asks the reporting manager to allow a
''' timesheet for a past date. A request is stored as Submitted (4) with the user's reporting
''' manager; frmApproveForgotTimesheet sets it to Approved (6) or Rejected (5) with a reason. The
''' grid lists the user's own requests; one can be changed or deleted until it is approved, and a
''' changed request goes back as Submitted.
''' ftrModifiedDate stays empty: the timesheet screen stamps it when the forgotten day is entered.
''' </summary>
Public Class frmForgotTimesheetRequest
    Implements ITransaction

    ''' <summary>
    ''' Zero when no request is selected, so Save inserts a new request; otherwise the ftrID of the
    ''' clicked row. wf_Requested also uses it to leave the request being edited out of the
    ''' duplicate-date check.
    ''' </summary>
    Private wl_FtrID As Long
    ''' <summary>
    ''' Status of the selected request, or 0 when nothing is selected or its status is null. Save
    ''' and Delete both check it against Approved before they do anything.
    ''' </summary>
    Private wl_StatusID As Long
    ''' <summary>
    ''' gp_CheckModuleRights fills these flags in wp_CheckRightsOnLoad. When the profile is -1 that
    ''' call is skipped, the flags stay False and the buttons keep their designer state.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean

    ''' <summary>
    ''' Both the date and the reason are checked every time, so each error icon is set or cleared on
    ''' each Save. The date rules are tried in order, future date first and then duplicate. For
    ''' example, a date of tomorrow fails on the first rule and the duplicate query is never run.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_Valid As Boolean = True
        Try
            ' Only the date parts are compared, so the time held by the picker does not matter.
            ' Today itself is allowed, because only a strictly later date fails.
            If dtpTimesheetDate.Value.Date > Today Then
                epForgotTimesheet.SetError(dtpTimesheetDate, "Timesheet date cannot be a future date")
                lb_Valid = False
            ElseIf wf_Requested() Then
                epForgotTimesheet.SetError(dtpTimesheetDate, "Request is already made for this date")
                lb_Valid = False
            Else
                epForgotTimesheet.SetError(dtpTimesheetDate, "")
            End If

            ' Trim makes a reason made only of spaces count as empty.
            If Trim(txtReason.Text) = "" Then
                epForgotTimesheet.SetError(txtReason, "Please enter the reason")
                lb_Valid = False
            Else
                epForgotTimesheet.SetError(txtReason, "")
            End If
        Catch ex As Exception
            ' If validation itself throws, for example because the duplicate lookup query fails,
            ' the request is treated as invalid and is not saved.
            lb_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lb_Valid
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' The reporting manager is read from Employee at the moment the request is inserted.
            ' wp_Edit never rewrites this column, so a later change of manager on the employee
            ' does not move a request that already exists.
            Dim lo_Mngr As Object = clsDataStore.Access.GetSingleValue("SELECT empReportingMngr_empID FROM Employee WHERE empID = ?", New Object() {gl_EmpID})
            ' The OleDb ? markers bind by position, so the values must stay in column order.
            ' ftrDate records the day the request is made (Today); ftrTimesheetDate is the
            ' forgotten day.
            wp_Execute("INSERT INTO ForgotTimesheetRequest(empID,ftrDate,ftrTimesheetDate,ftrReportingMngr_empID,ftrReason,ftrStatus_syscID)" & _
                       " VALUES(?,?,?,?,?,?)", _
                       gl_EmpID, Today, dtpTimesheetDate.Value.Date, _
                       lo_Mngr, Trim(txtReason.Text), CLng(eSysChild.Submitted))
            ' Errors are shown here rather than rethrown, so btnSave_Click goes on to refresh the
            ' grid and clear the form either way.
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the form back to the new-request state with nothing selected. It is used after load,
    ''' New, Save and Delete.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_FtrID = 0
            wl_StatusID = 0
            dtpTimesheetDate.Value = Today
            txtReason.Text = ""
            epForgotTimesheet.Clear()
            ' Without this the grid would still highlight a row that no longer matches the cleared
            ' fields and zero ids.
            grdForgotTimesheet.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            ' btnDelete_Click runs this only after checking that a row is selected, that it is not
            ' Approved, and that the user has confirmed.
            wp_Execute("DELETE FROM ForgotTimesheetRequest WHERE ftrID = ?", wl_FtrID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            ' ftrDate, ftrStatusReason and ftrStatusDate are left as they are. A rejected request
            ' that is edited therefore keeps its old status reason and date next to the Submitted
            ' status.
            wp_Execute("UPDATE ForgotTimesheetRequest SET ftrTimesheetDate = ?, ftrReason = ?, ftrStatus_syscID = ? WHERE ftrID = ?", _
                       dtpTimesheetDate.Value.Date, Trim(txtReason.Text), _
                       CLng(eSysChild.Submitted), wl_FtrID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' The LEFT JOIN keeps requests whose status has no sysChild row; they show an empty
            ' Status. wp_Retrieve reads the aliases Date and Reason by name, so renaming an alias
            ' breaks it. The latest forgotten day is listed first.
            grdForgotTimesheet.DataSource = wf_Fill("SELECT ftrID, ftrStatus_syscID, ftrDate AS [Request Date], ftrTimesheetDate AS [Date], ftrReason AS [Reason]," & _
                                                    " sysChild.syscName AS [Status], ftrStatusReason AS [Status Reason], ftrStatusDate AS [Status Date]" & _
                                                    " FROM ForgotTimesheetRequest LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = sysChild.syscID" & _
                                                    " WHERE ForgotTimesheetRequest.empID = ? ORDER BY ftrTimesheetDate DESC", gl_EmpID)
            ' wp_Retrieve needs ftrID and ftrStatus_syscID, so they stay in the data source and
            ' are only hidden from view.
            grdForgotTimesheet.Columns("ftrID").Visible = False
            grdForgotTimesheet.Columns("ftrStatus_syscID").Visible = False
            ' Binding selects the first row automatically. Clearing that selection keeps the grid
            ' from showing a row as picked while wl_FtrID may still be 0.
            grdForgotTimesheet.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' The grid is bound to a DataTable, so each bound item is a DataRowView. Its Row gives
            ' access to the hidden id and status columns.
            Dim ldr_Row As DataRow = CType(grdForgotTimesheet.CurrentRow.DataBoundItem, DataRowView).Row
            wl_FtrID = CLng(ldr_Row("ftrID"))
            ' A null status becomes 0, which does not equal Approved, so such a request can still
            ' be changed or deleted.
            wl_StatusID = CLng(IIf(IsDBNull(ldr_Row("ftrStatus_syscID")), 0, ldr_Row("ftrStatus_syscID")))
            ' A null date leaves the picker showing whatever date it held before.
            If Not IsDBNull(ldr_Row("Date")) Then dtpTimesheetDate.Value = CDate(ldr_Row("Date"))
            txtReason.Text = IIf(IsDBNull(ldr_Row("Reason")), "", ldr_Row("Reason"))
            epForgotTimesheet.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmForgotTimesheetRequest_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the reference held in objfrmForgotTimesheetRequest once this form has closed.
            objfrmForgotTimesheetRequest = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmForgotTimesheetRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied first, then the grid is filled, then wp_Clear removes the
            ' selection that binding created.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        wp_Clear()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The Approved check comes before validation, so an approved request is refused even
            ' when its fields are valid. Submitted and Rejected requests can still be saved.
            If wl_StatusID = eSysChild.Approved Then
                MsgBox("Request is already Approved, hence cannot be modified", MsgBoxStyle.Critical, "TimeTracker")
            ElseIf wf_Isvalid() Then
                If wl_FtrID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The grid is refreshed before the form is cleared, so it shows the saved row
                ' while the form returns to a blank new request.
                wp_Fill()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' This sits after the Try block, so the normal cursor comes back whether or not an error
        ' was shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Checks run in this order: is anything selected, is it approved, then ask for
            ' confirmation. Only a Yes answer deletes the request and refreshes the grid.
            If wl_FtrID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
            ElseIf wl_StatusID = eSysChild.Approved Then
                MsgBox("Request is already Approved, hence cannot be deleted", MsgBoxStyle.Critical, "TimeTracker")
            ElseIf MessageBox.Show("Are you sure you want to Delete this Request ?", "About to Delete", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                wp_Delete()
                wp_Fill()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub grdForgotTimesheet_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdForgotTimesheet.CellClick
        ' RowIndex is -1 for a header click, which must not load a request.
        If e.RowIndex >= 0 AndAlso grdForgotTimesheet.CurrentRow IsNot Nothing Then wp_Retrieve()
    End Sub

    ''' <summary>
    ''' True when another of the user's requests that is not rejected is for the same date.
    ''' </summary>
    Private Function wf_Requested() As Boolean
        ' Loads every request of the user and compares the dates in memory, using only the date
        ' parts. Example: while editing request 12 for the 5th, request 15 for the 5th with status
        ' Rejected is ignored, but if it is Submitted this returns True. A null status counts as
        ' not rejected. Request 12 itself is skipped, so saving it with an unchanged date passes.
        For Each ldr_Row As DataRow In wf_Fill("SELECT ftrID, ftrTimesheetDate, ftrStatus_syscID FROM ForgotTimesheetRequest WHERE empID = ?", gl_EmpID).Rows
            If CLng(ldr_Row("ftrID")) <> wl_FtrID And Not IsDBNull(ldr_Row("ftrTimesheetDate")) Then
                If IIf(IsDBNull(ldr_Row("ftrStatus_syscID")), 0, ldr_Row("ftrStatus_syscID")) <> eSysChild.Rejected _
                   And CDate(ldr_Row("ftrTimesheetDate")).Date = dtpTimesheetDate.Value.Date Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Profile -1 skips the rights lookup, so the buttons keep their designer state.
            If gl_ProfileID <> -1 Then
                gp_CheckModuleRights(eModules.My_Timesheet_ForgotTimesheet, wb_Add, wb_Modify, wb_Delete)
                btnNew.Enabled = wb_Add
                ' Save is enabled when the user holds either the add right or the modify right,
                ' because the same button both inserts and updates.
                btnSave.Enabled = wb_Add Or wb_Modify
                btnDelete.Enabled = wb_Delete
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Parameterised SQL"

    ''' <summary>
    ''' The ParamArray values are passed on as the positional parameters for the ? markers, in the
    ''' order they appear in the SQL.
    ''' </summary>
    Private Shared Function wf_Fill(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object) As DataTable
        Return clsDataStore.Access.FillStatement(as_SQL, Nothing, ao_Values)
    End Function

    Private Shared Sub wp_Execute(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object)
        clsDataStore.Access.UpdateStatement(as_SQL, ao_Values)
    End Sub

#End Region

End Class
