''' <summary>
''' Lists leave requests in status 4 for employees whose reporting manager is the signed-in user
''' (gl_EmpID), lets that manager tick Approve or Reject on each row, and saves the decisions. On
''' load the rights are checked, then odt_Approve is built and bound to grdAppLeave, filled, given
''' column styles by position, and counted. The grid and the reject-reason dialog share odt_Approve,
''' so every tick and reason ends up in that table. On save, wf_Isvalid runs before wp_Edit. wp_Edit
''' writes each decision in one transaction and, for approvals, creates or links one Timesheet row
''' per leave day. The list is then cleared and reloaded, so decided requests drop out.
''' </summary>
Public Class frmApproveLeave
    Implements IMaster

    ''' <summary>
    ''' Add, modify and delete rights, filled by gp_CheckModuleRights in wp_CheckRightsOnLoad;
    ''' wb_Modify is read again on each grid click.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' The table behind the grid. It is created once in wp_DataTable and emptied and refilled
    ''' afterwards, so the grid binding is never replaced. It is also handed by reference to
    ''' frmLeaveRejectReason.
    ''' </summary>
    Private odt_Approve As DataTable
    ''' <summary>
    ''' Request id, employee id, leave type and names of the row last clicked in the grid, kept for
    ''' the Details, Summary and Planned Leaves dialogs.
    ''' </summary>
    Private wl_RlID As Long
    Private wl_EmpID As Long
    ''' <summary>
    ''' AppStaticID of the row last clicked in the grid, the local key used with
    ''' odt_Approve.Rows.Find.
    ''' </summary>
    Private wl_StaticID As Long
    Private wl_RowCount As Long
    Private wl_RlTypeUsrcID As Long
    Private ws_EmpName As String
    Private ws_LvName As String
    Private wl_ModID As Long

    ''' <summary>
    ''' Exposes wl_ModID for callers; the value is stored and returned unchanged.
    ''' </summary>
    Public Property LoadAppLeave() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

#Region "Interface"

    ''' <summary>
    ''' Derives the status code for every row with the same mapping wp_Edit uses. The error provider
    ''' is set on the grid and the loop stops if a row yields 0; otherwise the error is cleared.
    ''' True is assigned first, so if an exception is caught, the function still returns True after
    ''' showing the message.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            Dim wl_status As Long
            For Each odr As DataRow In odt_Approve.Rows
                ' Approve wins over Reject if both are ticked. Approve ticked gives 6, Reject
                ' alone gives 5, and neither gives 4, the value wp_Fill loads by.
                If odr.Item("Approve") = True Then
                    wl_status = 6
                ElseIf odr.Item("Reject") = True Then
                    wl_status = 5
                Else
                    wl_status = 4
                End If
                If wl_status = 0 Then
                    wf_Isvalid = False
                    epAppLeave.SetError(grdAppLeave, "Please give the status to the Timesheet")
                    Exit For
                Else
                    epAppLeave.SetError(grdAppLeave, "")
                End If
            Next
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    ''' <summary>
    ''' Unchecking chkAppAll first raises its CheckedChanged handler, if the state actually changes,
    ''' while the rows still exist. Clearing the table keeps its columns, so the grid binding and
    ''' the column styles survive. The rights are then applied again.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            chkAppAll.CheckState = CheckState.Unchecked
            odt_Approve.Clear()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    ''' <summary>
    ''' Saves every decided row inside one transaction, so a failure on any row rolls back the
    ''' status updates and timesheet changes of all rows in this save. Errors are caught here and
    ''' shown, so callers carry on after a rollback.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim wl_TimeID As Long
        Dim wl_status As Long
        Dim wl_reason As String
        Dim wl_TimesheeID As Long
        Dim wdt_TimeDetails As New DataTable
        Dim wobjClsCon As New ClsConditionBuilder
        Dim ws_SQLQuery As String
        Dim ws_Date As String
        Dim objBeginTran As New clsDataStore.Access.Transaction

        Try

            ws_Date = "'" & Format(Today, "yyyy-MM-dd") & "'"
            objBeginTran.BeginTransaction()
            ' Each row maps to a status as in wf_Isvalid. Rows with neither box ticked (status 4)
            ' are skipped and stay as they are in the database.
            For Each wdr_Rows As DataRow In odt_Approve.Rows
                If wdr_Rows.Item("Approve") = True Then
                    wl_status = 6
                ElseIf wdr_Rows.Item("Reject") = True Then
                    wl_status = 5
                Else
                    wl_status = 4
                End If
                If wl_status = 4 Then Continue For
                ' A null reason is stored as an empty string. Single quotes are doubled because
                ' the text is placed inside a quoted SQL literal; for example, it's becomes it''s.
                If IsDBNull(wdr_Rows.Item("rlStatusReason")) Then
                    wl_reason = ""
                Else
                    wl_reason = CStr(wdr_Rows.Item("rlStatusReason"))
                    wl_reason = wl_reason.Replace("'", "''")
                End If

                ' Records the decision, the deciding manager (gl_EmpID) and the status date taken
                ' from gdt_SQLDate rather than the local clock.
                ws_SQLQuery = "UPDATE RequestLeave SET " & _
                              "rlStatus_syscID = " & wl_status & "," & _
                              " rlStatusReason = '" & wl_reason & "'," & _
                              " rlReportingMngr_empID = " & gl_EmpID & "," & _
                              " rlStatusDate = '" & Format(gdt_SQLDate, "yyyy-MM-dd") & "'" & _
                              " WHERE rlID = " & wdr_Rows.Item("rlID")
                objBeginTran.UpdateStatement(ws_SQLQuery)


                ' Only approvals touch Timesheet. Rejections change RequestLeave alone.
                If wl_status = 6 Then
                    ' Despite its name, wl_TimesheeID holds the day count here. The date
                    ' difference plus 1 counts both ends, so a request from day 10 to day 12 gives
                    ' 2 + 1 = 3 days. A null result cannot pass CLng, which throws and rolls back
                    ' the save.
                    ws_SQLQuery = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & "" & _
                                    " FROM RequestLeave WHERE rlID = " & wdr_Rows.Item("rlID")
                    wl_TimesheeID = CLng(objBeginTran.GetSingleValue(ws_SQLQuery))
                    wl_TimesheeID = wl_TimesheeID + 1
                    ws_SQLQuery = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wdr_Rows.Item("rlID")
                    Dim wdt_FromDate As Date = CDate(objBeginTran.GetSingleValue(ws_SQLQuery))

                    Dim wi_Count As Integer
                    ' A fresh one-column table for each approved request holds the calendar dates
                    ' the leave covers.
                    wdt_TimeDetails = New DataTable
                    wdt_TimeDetails.Columns.Add.ColumnName = "Date"
                    wdt_TimeDetails.Columns("Date").DataType = GetType(Date)
                    ' The loop runs from 0 to count-1, so 3 days from day 10 produce day 10, day
                    ' 11 and day 12.
                    For wi_Count = 0 To CInt(wl_TimesheeID - 1)
                        Dim wdr_Row As DataRow = wdt_TimeDetails.NewRow
                        wdr_Row("Date") = CDate(wdt_FromDate.AddDays(wi_Count))
                        wdt_TimeDetails.Rows.Add(wdr_Row)
                    Next
                    For Each wdr_row As DataRow In wdt_TimeDetails.Rows
                        ' A new builder is made on every pass, so the date and employee conditions
                        ' of earlier days do not pile up in the WHERE clause.
                        wobjClsCon = New ClsConditionBuilder
                        ws_SQLQuery = "SELECT tmID FROM Timesheet "
                        wobjClsCon.BaseQuery = ws_SQLQuery
                        wobjClsCon.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wdr_row.Item("Date"), Nothing, True)
                        wobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wdr_Rows.Item("empID"), Nothing, True)
                        ws_SQLQuery = wobjClsCon.GetQuery
                        ' A result of 0 is taken to mean the employee has no timesheet row for
                        ' that date.
                        wl_TimeID = CLng(objBeginTran.GetSingleValue(ws_SQLQuery))
                        If wl_TimeID = 0 Then
                            ' The new row carries only the date, the employee and the link to the
                            ' leave request.
                            ws_SQLQuery = "INSERT INTO Timesheet(tmDate,empID,rlID) VALUES('" & Format(wdr_row.Item("Date"), "yyyy-MM-dd") & "'," & _
                                            "" & wdr_Rows.Item("empID") & "," & _
                                            "" & wdr_Rows.Item("rlID") & ")"
                            objBeginTran.InsertStatement(ws_SQLQuery)
                        Else
                            ' An existing timesheet row for that date and employee is only
                            ' re-linked to this request. Its other columns are left as they are.
                            wobjClsCon = New ClsConditionBuilder
                            ws_SQLQuery = "UPDATE Timesheet SET rlID = " & wdr_Rows.Item("rlID")
                            wobjClsCon.BaseQuery = ws_SQLQuery
                            wobjClsCon.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wdr_row.Item("Date"), Nothing, True)
                            wobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wdr_Rows.Item("empID"), Nothing, True)
                            ws_SQLQuery = wobjClsCon.GetQuery
                            objBeginTran.UpdateStatement(ws_SQLQuery)
                        End If
                    Next
                End If
            Next
            ' Commit comes after every row is processed, and the success message appears only
            ' after the commit.
            objBeginTran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            objBeginTran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the requests in status 4 whose employee reports to gl_EmpID. noofDays counts both ends
    ''' of the leave. Outstanding is selected as 0 and then computed for each row from three
    ''' single-value queries.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim sqls As String
            sqls = "SELECT RequestLeave.rlID," & _
                    "RequestLeave.rlAppliedDate, " & _
                    "RequestLeave.rlFromDate, " & _
                    "RequestLeave.rlToDate," & _
                     "" & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " + 1 AS [noofDays], " & _
                       "0 AS Outstanding," & _
                        "employee.empID, " & _
                    " Employee.empName," & _
                    "RequestLeave.rlType_usrcID, " & _
                    "Leave.lvName," & _
                    "rlNotes, " & _
                    "RequestLeave.rlStatus_syscID," & _
                    "sysChild.syscName, " & _
                    " RequestLeave.rlStatusDate," & _
                    "RequestLeave.rlStatusReason, " & _
                    " RequestLeave.rlLastRejectReason  " & _
                 " FROM ((RequestLeave  " & _
                 " LEFT JOIN Employee ON RequestLeave.empID = Employee.empID) " & _
                 " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID) LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID " & _
                 " WHERE RequestLeave.rlStatus_syscID = " & 4 & _
                 " AND empReportingMngr_empID = " & gl_EmpID

            ' AppStaticID is auto-incremented as the rows arrive, giving each loaded row a unique
            ' key for Rows.Find.
            clsDataStore.Access.FillStatement(sqls, odt_Approve)
            For Each wdr_row As DataRow In odt_Approve.Rows
                ' Entitlement for this employee and leave type. A DBNull result counts as 0 days.
                sqls = "SELECT elvDays FROM EmployeeLeave " & _
                        " WHERE empID = " & wdr_row.Item("empID") & "" & _
                        " AND lvID = " & wdr_row.Item("rlType_usrcID")
                ' Each single-value query here runs twice: once to test for DBNull and once to
                ' take the value.
                Dim wdbl_ELVDays As Double = CDbl(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(sqls)), 0, clsDataStore.Access.GetSingleValue(sqls)))
                ' Counts the days already booked through requests of this leave type, which are
                ' the timesheet rows that wp_Edit links by rlID on approval.
                sqls = "SELECT COUNT(Timesheet.rlID) FROM Timesheet " & _
                        " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
                        " WHERE rlType_usrcID = " & wdr_row.Item("rlType_usrcID") & "" & _
                        " AND Timesheet.empID = " & wdr_row.Item("empID") & ""
                Dim wdbl_AYTDays As Double = CDbl(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(sqls)), 0, clsDataStore.Access.GetSingleValue(sqls)))
                ' Adds the timesheet rows that carry this leave type directly in lvID.
                sqls = "SELECT COUNT(lvID) FROM Timesheet " & _
                        "WHERE empID = " & wdr_row.Item("empID") & "" & _
                        " AND lvID = " & wdr_row.Item("rlType_usrcID") & ""

                wdbl_AYTDays += IIf(IsDBNull(clsDataStore.Access.GetSingleValue(sqls)), 0, clsDataStore.Access.GetSingleValue(sqls))
                ' Outstanding is entitlement minus both counts. For example, 12 days entitled, 3
                ' linked rows and 2 lvID rows give 12 - 5 = 7. It is written into the bound row,
                ' so the grid shows it.
                wdr_row.Item("Outstanding") = wdbl_ELVDays - wdbl_AYTDays
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

    ''' <summary>
    ''' Clears the shared reference to this form so it no longer points at a closed instance.
    ''' </summary>
    Private Sub frmApproveLeave_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            objfrmApproveLeave = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. The table must exist and be bound before wp_Fill fills it, and the grid
    ''' columns exist only after binding, which wp_AddTblStyles needs because it addresses them by
    ''' index.
    ''' </summary>
    Private Sub frmApproveLeave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_CheckRightsOnLoad()
            wp_DataTable()
            wp_Fill()
            wp_AddTblStyles()
            wp_RowCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list from the database and discards any ticks that were not saved.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wp_Fill()
            grdAppLeave.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens on an empty grid. wp_Edit handles its own errors, so the clear, reload and
    ''' recount run after a rollback as well as after a commit.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdAppLeave.Rows.Count > 0 Then
                If wf_Isvalid() Then
                    wp_Edit()
                    wp_Clear()
                    wp_Fill()
                    wp_RowCount()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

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
    ''' Records the identity of the clicked request for the context-menu dialogs, and shows those
    ''' menu items once a real request id (greater than 0) is selected. The toolbar item that
    ''' depends on modify rights is rechecked on each click.
    ''' </summary>
    Private Sub grdAppLeave_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppLeave.CellClick
        Try
            If grdAppLeave.RowCount > 0 Then
                wp_CheckRightsOnGridClick()
                wl_RlID = CLng(grdAppLeave.Item("rlID", grdAppLeave.CurrentRow.Index).Value)
                wl_EmpID = CLng(grdAppLeave.Item("empID", grdAppLeave.CurrentRow.Index).Value)
                wl_RlTypeUsrcID = CLng(grdAppLeave.Item("rlType_usrcID", grdAppLeave.CurrentRow.Index).Value)
                ws_EmpName = CStr(grdAppLeave.Item("empName", grdAppLeave.CurrentRow.Index).Value)
                ws_LvName = CStr(grdAppLeave.Item("lvName", grdAppLeave.CurrentRow.Index).Value)
                If wl_RlID > 0 Then
                    tsmiDetails.Visible = True
                    tsmiSummary.Visible = True
                    tsmiPlannedLeaves.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub grdAppLeave_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppLeave.CellContentClick
        Try
            If grdAppLeave.Rows.Count > 0 Then
                ' Moves focus off the grid so its current edit is ended before the tick is read.
                Button1.Focus()
                ' Under Mono the grid takes no cell of a read-only column into edit, even one unlocked below, so
                ' leaving it does not commit the tick the click toggled there: it is committed here.
                Dim lo_Tick As IDataGridViewEditingCell = TryCast(grdAppLeave.CurrentCell, IDataGridViewEditingCell)
                If lo_Tick IsNot Nothing AndAlso lo_Tick.EditingCellValueChanged Then grdAppLeave.CurrentCell.Value = lo_Tick.EditingCellFormattedValue
                ' The row is looked up by its AppStaticID key rather than by grid index, so the
                ' right table row is found even when grid and table order differ.
                wl_StaticID = CLng(grdAppLeave.Item("AppStaticID", grdAppLeave.CurrentRow.Index).Value)
                Dim wdr_row As DataRow = odt_Approve.Rows.Find(wl_StaticID)
                Dim wl_rowIndex As Long = odt_Approve.Rows.IndexOf(wdr_row)
                ' Keeps Approve and Reject exclusive at cell level. A ticked box locks the other
                ' box in the same row, and unticking it unlocks that box again.
                If odt_Approve.Rows(CInt(wl_rowIndex)).Item("Approve") = True Then
                    grdAppLeave.CurrentRow.Cells("Reject").ReadOnly = True
                ElseIf odt_Approve.Rows(CInt(wl_rowIndex)).Item("Approve") = False Then
                    grdAppLeave.CurrentRow.Cells("Reject").ReadOnly = False
                End If
                If odt_Approve.Rows(CInt(wl_rowIndex)).Item("Reject") = True Then
                    grdAppLeave.CurrentRow.Cells("Approve").ReadOnly = True
                ElseIf odt_Approve.Rows(CInt(wl_rowIndex)).Item("Reject") = False Then
                    grdAppLeave.CurrentRow.Cells("Approve").ReadOnly = False
                End If

                ' The dialog opens only when the clicked column is Reject and the row's Reject
                ' value is now True. It receives the row key and the shared table itself.
                If odt_Approve.Rows(CInt(wl_rowIndex)).Item("Reject") = True And grdAppLeave.Columns.Item(grdAppLeave.CurrentCell.ColumnIndex).HeaderText = "Reject" Then
                    Dim objfrmRejectReason As New frmLeaveRejectReason
                    objfrmRejectReason.StaticID = wl_StaticID
                    objfrmRejectReason.SubmitLeave = odt_Approve
                    objfrmRejectReason.ShowDialog()
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing at all, whether checking or unchecking, if any row already has Reject ticked.
    ''' Otherwise it sets Approve on every row and locks every Reject cell, or clears Approve and
    ''' unlocks them.
    ''' </summary>
    Private Sub chkAppAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppAll.CheckedChanged
        Try
            If grdAppLeave.RowCount > 0 Then
                For Each wdr_row As DataRow In odt_Approve.Rows
                    If wdr_row.Item("Reject") = True Then
                        Exit Sub
                    End If
                Next

                If chkAppAll.CheckState = CheckState.Checked Then
                    For wl_RowIndex As Long = 0 To odt_Approve.Rows.Count - 1
                        ' Grid row i is paired with table row i. The string "TRUE" or "FALSE" is
                        ' converted when it is stored in the Boolean column.
                        grdAppLeave.Rows(CInt(wl_RowIndex)).Cells("Approve").Value = "TRUE"
                        odt_Approve.Rows(CInt(wl_RowIndex)).Item("Approve") = "TRUE"
                        grdAppLeave.Rows(CInt(wl_RowIndex)).Cells("Reject").ReadOnly = True
                    Next
                Else
                    For wl_RowIndex As Long = 0 To odt_Approve.Rows.Count - 1
                        grdAppLeave.Rows(CInt(wl_RowIndex)).Cells("Approve").Value = "FALSE"
                        odt_Approve.Rows(CInt(wl_RowIndex)).Item("Approve") = "FALSE"
                        grdAppLeave.Rows(CInt(wl_RowIndex)).Cells("Reject").ReadOnly = False
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the request's details using the values captured on the last cell click, not the
    ''' current grid selection.
    ''' </summary>
    Private Sub tsmiDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmLeaveDtls As New frmLeaveDetails()
            objfrmLeaveDtls.RequestLeave = wl_RlID
            objfrmLeaveDtls.EmpID = wl_EmpID
            objfrmLeaveDtls.EmpName = ws_EmpName
            objfrmLeaveDtls.LeaveName = ws_LvName
            objfrmLeaveDtls.RequestType = wl_RlTypeUsrcID
            objfrmLeaveDtls.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the leave summary for the employee of the last clicked row.
    ''' </summary>
    Private Sub tsmiSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSummary.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objfrmLeaveSummary As New frmLeaveSummary()
            objfrmLeaveSummary.EmpID = wl_EmpID
            objfrmLeaveSummary.EmpName = ws_EmpName
            objfrmLeaveSummary.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the planned leaves of the employee of the last clicked row.
    ''' </summary>
    Private Sub tsmiPlannedLeaves_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPlannedLeaves.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wfrmPlannedLeaves As New frmPlannedLeaves()
            wfrmPlannedLeaves.EmpID = wl_EmpID
            wfrmPlannedLeaves.EmpName = ws_EmpName
            wfrmPlannedLeaves.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Column indexes follow the column order built in wp_DataTable, so adding or moving a column
    ''' there shifts every index here. All visible columns start read-only. Approve (15) and Reject
    ''' (16) are then unlocked per cell by the grid and select-all handlers. rlNotes appears as
    ''' Leave Reason, rlStatusReason as Status Reason and rlLastRejectReason as Reject Reason.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            With grdAppLeave
                .Columns.Item(0).Visible = False 'AppStaticID
                .Columns.Item(1).Visible = False 'rlID
                .Columns.Item(2).HeaderText = "Applied Date"
                .Columns.Item(2).Width = 95
                .Columns.Item(2).Resizable = DataGridViewTriState.[True]
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "From Date"
                .Columns.Item(3).Width = 95
                .Columns.Item(3).Resizable = DataGridViewTriState.[True]
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "To Date"
                .Columns.Item(4).Width = 95
                .Columns.Item(4).Resizable = DataGridViewTriState.[True]
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "No.of Days"
                .Columns.Item(5).Width = 95
                .Columns.Item(5).Resizable = DataGridViewTriState.[True]
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(6).HeaderText = "Outstanding"
                .Columns.Item(6).Width = 95
                .Columns.Item(6).Resizable = DataGridViewTriState.[True]
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(7).Visible = False 'empID
                .Columns.Item(8).HeaderText = "Employee Name"
                .Columns.Item(8).Width = 120
                .Columns.Item(8).Resizable = DataGridViewTriState.[True]
                .Columns.Item(8).ReadOnly = True
                .Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(9).Visible = False 'rlType_usrcID
                .Columns.Item(10).HeaderText = "Leave Name"
                .Columns.Item(10).Width = 100
                .Columns.Item(10).Resizable = DataGridViewTriState.[True]
                .Columns.Item(10).ReadOnly = True
                .Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(11).HeaderText = "Leave Reason"
                .Columns.Item(11).Width = 145
                .Columns.Item(11).Resizable = DataGridViewTriState.[True]
                .Columns.Item(11).ReadOnly = True
                .Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(12).Visible = False 'rlStatus_syscID
                .Columns.Item(13).Visible = False 'syscName
                .Columns.Item(14).Visible = False 'rlStatusDate
                .Columns.Item(15).HeaderText = "Approve"
                .Columns.Item(15).Width = 100
                .Columns.Item(15).Resizable = DataGridViewTriState.[True]
                .Columns.Item(15).ReadOnly = True
                .Columns.Item(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Item(16).HeaderText = "Reject"
                .Columns.Item(16).Width = 100
                .Columns.Item(16).Resizable = DataGridViewTriState.[True]
                .Columns.Item(16).ReadOnly = True
                .Columns.Item(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Item(17).HeaderText = "Status Reason"
                .Columns.Item(17).Width = 120
                .Columns.Item(17).Resizable = DataGridViewTriState.[True]
                .Columns.Item(17).ReadOnly = True
                .Columns.Item(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(18).HeaderText = "Reject Reason"
                .Columns.Item(18).Width = 120
                .Columns.Item(18).Resizable = DataGridViewTriState.[True]
                .Columns.Item(18).ReadOnly = True
                .Columns.Item(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the table schema the grid and the SQL fill rely on, then binds it. AppStaticID is an
    ''' auto-incremented primary key seeded at 1, giving a local row key that does not depend on
    ''' rlID. Approve and Reject default to False, so a freshly loaded row maps to status 4 until it
    ''' is ticked.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Approve = New DataTable
            odt_Approve.Columns.Add.ColumnName = "AppStaticID"
            odt_Approve.Columns("AppStaticID").DataType = GetType(Long)
            odt_Approve.PrimaryKey = New DataColumn() {odt_Approve.Columns("AppStaticID")}
            odt_Approve.Columns("AppStaticID").AutoIncrement = True
            odt_Approve.Columns("AppStaticID").AutoIncrementSeed = 1
            odt_Approve.Columns.Add.ColumnName = "rlID"
            odt_Approve.Columns("rlID").DataType = GetType(Long)
            odt_Approve.Columns("rlID").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "rlAppliedDate"
            odt_Approve.Columns("rlAppliedDate").DataType = GetType(Date)
            odt_Approve.Columns.Add.ColumnName = "rlFromDate"
            odt_Approve.Columns("rlFromDate").DataType = GetType(Date)
            odt_Approve.Columns.Add.ColumnName = "rlToDate"
            odt_Approve.Columns("rlToDate").DataType = GetType(Date)
            odt_Approve.Columns.Add.ColumnName = "NoofDays"
            odt_Approve.Columns("NoofDays").DataType = GetType(Long)
            odt_Approve.Columns("NoofDays").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "Outstanding"
            odt_Approve.Columns("Outstanding").DataType = GetType(Double)
            odt_Approve.Columns("Outstanding").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "empID"
            odt_Approve.Columns("empID").DataType = GetType(Long)
            odt_Approve.Columns("empID").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "empName"
            odt_Approve.Columns("empName").DataType = GetType(String)
            odt_Approve.Columns("empName").DefaultValue = ""
            odt_Approve.Columns.Add.ColumnName = "rlType_usrcID"
            odt_Approve.Columns("rlType_usrcID").DataType = GetType(Long)
            odt_Approve.Columns("rlType_usrcID").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "lvName"
            odt_Approve.Columns("lvName").DataType = GetType(String)
            odt_Approve.Columns("lvName").DefaultValue = ""
            odt_Approve.Columns.Add.ColumnName = "rlNotes"
            odt_Approve.Columns("rlNotes").DataType = GetType(String)
            odt_Approve.Columns("rlNotes").DefaultValue = ""
            odt_Approve.Columns.Add.ColumnName = "rlStatus_syscID"
            odt_Approve.Columns("rlStatus_syscID").DataType = GetType(Long)
            odt_Approve.Columns("rlStatus_syscID").DefaultValue = 0
            odt_Approve.Columns.Add.ColumnName = "syscName"
            odt_Approve.Columns("syscName").DataType = GetType(String)
            odt_Approve.Columns("syscName").DefaultValue = ""
            odt_Approve.Columns.Add.ColumnName = "rlStatusDate"
            odt_Approve.Columns("rlStatusDate").DataType = GetType(Date)
            odt_Approve.Columns.Add.ColumnName = "Approve"
            odt_Approve.Columns("Approve").DataType = GetType(Boolean)
            odt_Approve.Columns("Approve").DefaultValue = False
            odt_Approve.Columns.Add.ColumnName = "Reject"
            odt_Approve.Columns("Reject").DataType = GetType(Boolean)
            odt_Approve.Columns("Reject").DefaultValue = False
            odt_Approve.Columns.Add.ColumnName = "rlStatusReason"
            odt_Approve.Columns("rlStatusReason").DataType = GetType(String)
            odt_Approve.Columns("rlStatusReason").DefaultValue = ""
            odt_Approve.Columns.Add.ColumnName = "rlLastRejectReason"
            odt_Approve.Columns("rlLastRejectReason").DataType = GetType(String)
            odt_Approve.Columns("rlLastRejectReason").DefaultValue = ""
            wp_FillGrdAppLeave()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Binding makes the grid generate its columns from odt_Approve, in that table's column order.
    ''' </summary>
    Private Sub wp_FillGrdAppLeave()
        Try
            grdAppLeave.DataSource = odt_Approve
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A profile id of -1 skips the check and leaves the toolbar as it is. After both blocks, items
    ''' 0 and 2 end up enabled exactly when wb_Add is true. For example, add on and modify off
    ''' enables them in the first block, and the second block changes nothing.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                'CALL MODULE RIGHTS
                gp_CheckModuleRights(7, wb_Add, wb_Modify, wb_Delete)
                If wb_Add = 0 Then
                    tsApproveLeave.Items(0).Enabled = False
                    tsApproveLeave.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsApproveLeave.Items(0).Enabled = True
                    tsApproveLeave.Items(2).Enabled = True
                End If
                If Not wb_Modify And Not wb_Add Then
                    tsApproveLeave.Items(0).Enabled = False
                    tsApproveLeave.Items(2).Enabled = False
                ElseIf wb_Modify And wb_Add Then
                    tsApproveLeave.Items(0).Enabled = True
                    tsApproveLeave.Items(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' On each grid click, toolbar item 2 follows the modify right, overriding what
    ''' wp_CheckRightsOnLoad set from the add right.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID <> -1 Then
                If wb_Modify Then
                    tsApproveLeave.Items(2).Enabled = True
                ElseIf wb_Modify = 0 Then
                    tsApproveLeave.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current grid row count in wl_RowCount after load and after each save.
    ''' </summary>
    Private Sub wp_RowCount()
        Try
            wl_RowCount = grdAppLeave.RowCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
