Imports System.Data.OleDb

''' <summary>
''' Members are Private, so other code can call them only through an ITransaction reference.
''' LoadRequestLeave takes the module id of the menu that opens the form: 21 (Organization), 38
''' (Project Manager) and 48 (Reporting Manager) list the requests that role may see, read-only;
''' any other value (3, My_Leave_Request) lists the user's own requests, which can be applied for,
''' changed and deleted until they are approved.
''' </summary>
Public Class frmRequestLeave
    Implements ITransaction

    ''' <summary>
    ''' Module id set through LoadRequestLeave. It must be set before the form loads, because Load
    ''' reads it through wb_MyLeave to choose the leave types, the rights and the controls, and
    ''' wp_Fill uses it to choose the filter.
    ''' </summary>
    Private wl_ModID As Long
    ''' <summary>
    ''' rlID of the request picked in the grid. 0 means none is picked, so Save inserts a new row
    ''' and Delete refuses to run.
    ''' </summary>
    Private wl_RlID As Long
    ''' <summary>
    ''' Status of the picked request as read when it was retrieved, 0 when none or null. Save and
    ''' Delete compare it with Approved, and wp_Edit compares it with Rejected.
    ''' </summary>
    Private wl_StatusID As Long
    ''' <summary>
    ''' Filled by gp_CheckModuleRights and read only to enable the buttons in wp_CheckRightsOnLoad.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Bound to grdLeave. Each wp_Fill replaces it and writes the computed "No. of Days" column.
    ''' </summary>
    Private odt_Leave As DataTable

    Public Property LoadRequestLeave() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

    ''' <summary>
    ''' A module id that was never set is 0, which differs from all three manager ids, so the form
    ''' then behaves as the user's own screen.
    ''' </summary>
    Private ReadOnly Property wb_MyLeave() As Boolean
        Get
            Return wl_ModID <> 21 And wl_ModID <> 38 And wl_ModID <> 48
        End Get
    End Property

    ''' <summary>
    ''' The leave type is checked first, so a missing type skips the holiday count, because lb_Valid
    ''' is already False; wf_Overlaps still runs in that case. The date checks sit in one ElseIf
    ''' chain, so dtpStartDate shows at most one error.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_Valid As Boolean = True
        Try
            If cboLeaveType.SelectedIndex < 0 Then
                epLeave.SetError(cboLeaveType, "Please select the leave type")
                lb_Valid = False
            Else
                epLeave.SetError(cboLeaveType, "")
            End If

            ' Compares dates only; a one-day request has the same From and To date.
            If dtpStartDate.Value.Date > dtpEndDate.Value.Date Then
                epLeave.SetError(dtpStartDate, "From date cannot be greater than To date")
                lb_Valid = False
            ElseIf lb_Valid AndAlso wf_LeaveDays(gl_EmpID, CLng(cboLeaveType.SelectedValue), dtpStartDate.Value, dtpEndDate.Value) = 0 Then
                epLeave.SetError(dtpStartDate, "All the selected days are holidays")
                lb_Valid = False
            ElseIf wf_Overlaps() Then
                epLeave.SetError(dtpStartDate, "Leave is already requested for these days")
                lb_Valid = False
            Else
                epLeave.SetError(dtpStartDate, "")
            End If
        Catch ex As Exception
            lb_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lb_Valid
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' The reporting manager is read at save time and stored on the request; when the
            ' employee row has none, the null goes into the insert as is.
            Dim lo_Mngr As Object = clsDataStore.Access.GetSingleValue("SELECT empReportingMngr_empID FROM Employee WHERE empID = ?", New Object() {gl_EmpID})
            ' OleDb parameters are positional, so the values must follow the column list order
            ' exactly. A new request starts as Submitted, with today as both its applied date and
            ' its status date.
            wp_Execute("INSERT INTO RequestLeave(empID,rlAppliedDate,rlType_usrcID,rlFromDate,rlToDate,rlStatus_syscID,rlNotes,rlReportingMngr_empid,rlStatusdate)" & _
                       " VALUES(?,?,?,?,?,?,?,?,?)", _
                       gl_EmpID, Today, CLng(cboLeaveType.SelectedValue), _
                       dtpStartDate.Value.Date, dtpEndDate.Value.Date, _
                       CLng(eSysChild.Submitted), Trim(txtNotes.Text), lo_Mngr, Today)
            ' Reached only if the insert did not throw. Errors are caught here, so btnSave_Click
            ' still reloads and clears the form after a failed insert.
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Resetting to 0 is what turns the next Save into an insert.
            wl_RlID = 0
            wl_StatusID = 0
            dtpStartDate.Value = Today
            dtpEndDate.Value = Today
            txtNotes.Text = ""
            ' When the list is empty SelectedIndex stays -1, which wf_Isvalid then reports.
            If cboLeaveType.Items.Count > 0 Then cboLeaveType.SelectedIndex = 0
            epLeave.Clear()
            grdLeave.ClearSelection()
            ' Recomputes lblDays for today-to-today with the first leave type.
            wp_ShowDays()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            ' Deletes by rlID alone; btnDelete_Click makes the zero and Approved checks before
            ' calling.
            wp_Execute("DELETE FROM RequestLeave WHERE rlID = ?", wl_RlID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A changed request goes back to the reporting manager as Submitted; when it had been
    ''' rejected, its reason is kept as rlLastRejectReason.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            Dim ls_SQL As String = "UPDATE RequestLeave SET rlType_usrcID = ?, rlFromDate = ?, rlToDate = ?, rlNotes = ?, rlStatus_syscID = ?, rlStatusdate = ?"
            ' Tests the status read at retrieval, not the value now stored in the database.
            If wl_StatusID = eSysChild.Rejected Then
                ' Appended only for a rejected request; other statuses leave both reason columns
                ' untouched.
                ls_SQL &= ", rlLastRejectReason = rlStatusReason, rlStatusReason = ''"
            End If
            ' The rlID value goes last because its marker follows the optional clause, which adds
            ' no markers of its own.
            wp_Execute(ls_SQL & " WHERE rlID = ?", _
                       CLng(cboLeaveType.SelectedValue), dtpStartDate.Value.Date, dtpEndDate.Value.Date, _
                       Trim(txtNotes.Text), CLng(eSysChild.Submitted), Today, wl_RlID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' "No. of Days" is selected as a constant 0 so the table has a column to write into;
            ' the real count is set per row below. The LEFT JOINs keep requests whose employee,
            ' leave type or status row is missing, with nulls in those columns.
            Dim ls_SQL As String = "SELECT RequestLeave.rlID, RequestLeave.empID, RequestLeave.rlType_usrcID, RequestLeave.rlStatus_syscID," & _
                " Employee.empName AS [Employee], RequestLeave.rlAppliedDate AS [Applied Date], Leave.lvName AS [Leave]," & _
                " RequestLeave.rlFromDate AS [From Date], RequestLeave.rlToDate AS [To Date], 0 AS [No. of Days]," & _
                " RequestLeave.rlNotes AS [Notes], sysChild.syscName AS [Status], RequestLeave.rlStatusReason AS [Status Reason]," & _
                " RequestLeave.rlLastRejectReason AS [Last Reject Reason]" & _
                " FROM ((RequestLeave LEFT JOIN Employee ON RequestLeave.empID = Employee.empID)" & _
                " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID)" & _
                " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID"
            ' 21 lists every request. 38 lists the user's own plus those of employees on projects
            ' whose Project.empID is the user. 48 lists employees whose reporting manager is the
            ' user. Any other id lists only the user's own. Each branch puts the latest start date
            ' first.
            Select Case wl_ModID
                Case 21
                    odt_Leave = wf_Fill(ls_SQL & " ORDER BY RequestLeave.rlFromDate DESC")
                Case 38
                    ' gl_EmpID is passed twice because each '?' takes its own value in order.
                    odt_Leave = wf_Fill(ls_SQL & " WHERE RequestLeave.empID = ? OR RequestLeave.empID IN (SELECT EmployeeProject.empID FROM EmployeeProject" & _
                                        " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID WHERE Project.empID = ?)" & _
                                        " ORDER BY RequestLeave.rlFromDate DESC", gl_EmpID, gl_EmpID)
                Case 48
                    odt_Leave = wf_Fill(ls_SQL & " WHERE Employee.empReportingMngr_empID = ? ORDER BY RequestLeave.rlFromDate DESC", gl_EmpID)
                Case Else
                    odt_Leave = wf_Fill(ls_SQL & " WHERE RequestLeave.empID = ? ORDER BY RequestLeave.rlFromDate DESC", gl_EmpID)
            End Select
            ' Each count uses that row's employee and leave type, so it follows that employee's
            ' holiday list. A null leave type is passed as 0, and rows with a null date keep 0.
            For Each ldr_Row As DataRow In odt_Leave.Rows
                If Not IsDBNull(ldr_Row("From Date")) And Not IsDBNull(ldr_Row("To Date")) Then
                    ldr_Row("No. of Days") = wf_LeaveDays(CLng(ldr_Row("empID")), CLng(IIf(IsDBNull(ldr_Row("rlType_usrcID")), 0, ldr_Row("rlType_usrcID"))), _
                                                          CDate(ldr_Row("From Date")), CDate(ldr_Row("To Date")))
                End If
            Next
            ' The columns are hidden after binding because the grid generates them from the table;
            ' wp_Retrieve still reads the hidden values from the bound row.
            grdLeave.DataSource = odt_Leave
            grdLeave.Columns("rlID").Visible = False
            grdLeave.Columns("empID").Visible = False
            grdLeave.Columns("rlType_usrcID").Visible = False
            grdLeave.Columns("rlStatus_syscID").Visible = False
            grdLeave.Columns("Employee").Visible = Not wb_MyLeave
            grdLeave.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' Reads the bound DataRow rather than cells, so it gets the right data even if the
            ' grid is re-sorted.
            Dim ldr_Row As DataRow = CType(grdLeave.CurrentRow.DataBoundItem, DataRowView).Row
            wl_RlID = CLng(ldr_Row("rlID"))
            wl_StatusID = CLng(IIf(IsDBNull(ldr_Row("rlStatus_syscID")), 0, ldr_Row("rlStatus_syscID")))
            cboLeaveType.SelectedValue = ldr_Row("rlType_usrcID")
            ' A null date leaves the picker at its current value.
            If Not IsDBNull(ldr_Row("From Date")) Then dtpStartDate.Value = CDate(ldr_Row("From Date"))
            If Not IsDBNull(ldr_Row("To Date")) Then dtpEndDate.Value = CDate(ldr_Row("To Date"))
            txtNotes.Text = IIf(IsDBNull(ldr_Row("Notes")), "", ldr_Row("Notes"))
            epLeave.Clear()
            ' SelectionChangeCommitted fires only when the user picks a type, so the type set
            ' above would not refresh lblDays without this call.
            wp_ShowDays()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmRequestLeave_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the shared reference only while it still points at this instance, so a
            ' different instance stored there is left alone.
            If ObjectForm.objfrmRequestLeave Is Me Then ObjectForm.objfrmRequestLeave = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmRequestLeave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The leave types and the rights both depend on wb_MyLeave. The types must be bound
            ' before wp_Clear selects the first one, and wp_Clear runs after wp_Fill so the
            ' selection made by binding is cleared.
            wp_FillLeaveType()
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
        ' Restored after the Try, which catches everything, so the wait cursor cannot remain.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A new request has status 0, so this check only stops edits to retrieved approved
            ' rows.
            If wl_StatusID = eSysChild.Approved Then
                MsgBox("Leave is already Approved, hence cannot be modified", MsgBoxStyle.Critical, "TimeTracker")
            ElseIf wf_Isvalid() Then
                If wl_RlID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Reloading and then clearing drops the selection made by rebinding and resets
                ' wl_RlID, so another Save inserts rather than overwriting the last row.
                wp_Fill()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' The order matters: a missing selection is reported before the status, because a
            ' cleared form has status 0.
            If wl_RlID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
            ElseIf wl_StatusID = eSysChild.Approved Then
                MsgBox("Leave is already Approved, hence cannot be deleted", MsgBoxStyle.Critical, "TimeTracker")
            ElseIf MessageBox.Show("Are you sure you want to Delete this Leave Request ?", "About to Delete", _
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

    Private Sub grdLeave_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLeave.CellClick
        ' RowIndex -1 is the header row, whose clicks must not retrieve.
        If e.RowIndex >= 0 AndAlso grdLeave.CurrentRow IsNot Nothing Then wp_Retrieve()
    End Sub

    ''' <summary>
    ''' Also runs when wp_Clear or wp_Retrieve changes a picker's value.
    ''' </summary>
    Private Sub dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged, dtpEndDate.ValueChanged, cboLeaveType.SelectionChangeCommitted
        wp_ShowDays()
    End Sub

    ''' <summary>
    ''' The leave types are the Leave master; the user's own screen offers only the active ones.
    ''' </summary>
    Private Sub wp_FillLeaveType()
        Try
            If wb_MyLeave Then
                ' Manager views bind every type, active or not, so a request with an inactive type
                ' can still show its type there.
                cboLeaveType.DataSource = wf_Fill("SELECT lvID, lvName FROM Leave WHERE lvIsActive = ? ORDER BY lvName", ClsValueParser.BooleanValue(True))
            Else
                cboLeaveType.DataSource = wf_Fill("SELECT lvID, lvName FROM Leave ORDER BY lvName")
            End If
            ' SelectedValue is then the lvID that wf_Isvalid and the SQL convert with CLng.
            cboLeaveType.DisplayMember = "lvName"
            cboLeaveType.ValueMember = "lvID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_ShowDays()
        Try
            ' A reversed range shows 0 instead of a count. An error also shows 0, with no message
            ' box.
            If cboLeaveType.SelectedIndex >= 0 And dtpStartDate.Value.Date <= dtpEndDate.Value.Date Then
                lblDays.Text = CStr(wf_LeaveDays(gl_EmpID, CLng(cboLeaveType.SelectedValue), dtpStartDate.Value, dtpEndDate.Value))
            Else
                lblDays.Text = "0"
            End If
        Catch ex As Exception
            lblDays.Text = "0"
        End Try
    End Sub

    ''' <summary>
    ''' True when another of the user's requests that is not rejected shares a day with the dates
    ''' entered.
    ''' </summary>
    Private Function wf_Overlaps() As Boolean
        ' Loads all of the user's requests and tests them in memory. The row being edited
        ' (wl_RlID) is skipped so a request does not overlap itself.
        Dim ldt_Own As DataTable = wf_Fill("SELECT rlID, rlFromDate, rlToDate, rlStatus_syscID FROM RequestLeave WHERE empID = ?", gl_EmpID)
        For Each ldr_Row As DataRow In ldt_Own.Rows
            If CLng(ldr_Row("rlID")) <> wl_RlID And Not IsDBNull(ldr_Row("rlFromDate")) And Not IsDBNull(ldr_Row("rlToDate")) Then
                ' Two ranges share a day when each starts on or before the other ends. Example:
                ' existing 10–12 and new 12–15 give 10 <= 15 and 12 >= 12, so they overlap; new
                ' 13–15 would not. A null status is taken as 0, so the request still counts.
                If IIf(IsDBNull(ldr_Row("rlStatus_syscID")), 0, ldr_Row("rlStatus_syscID")) <> eSysChild.Rejected _
                   And CDate(ldr_Row("rlFromDate")).Date <= dtpEndDate.Value.Date And CDate(ldr_Row("rlToDate")).Date >= dtpStartDate.Value.Date Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' One row per day from adt_From to adt_To, both included: Date, Holiday (the name on the
    ''' employee's holiday list, weekly offs included, or "") and Counted. A holiday counts as a
    ''' leave day only when the leave type includes holidays (Leave.lvIncludeHoliday).
    ''' </summary>
    Public Shared Function wf_LeaveDayList(ByVal al_EmpID As Long, ByVal al_LvID As Long, ByVal adt_From As Date, ByVal adt_To As Date) As DataTable
        Dim ldt_Days As New DataTable
        ldt_Days.Columns.Add("Date", GetType(Date))
        ldt_Days.Columns.Add("Holiday", GetType(String))
        ldt_Days.Columns.Add("Counted", GetType(Boolean))

        ' A missing leave type or a null flag leaves lb_Include False, so holidays are not
        ' counted.
        Dim lo_Include As Object = clsDataStore.Access.GetSingleValue("SELECT lvIncludeHoliday FROM Leave WHERE lvID = ?", New Object() {al_LvID})
        Dim lb_Include As Boolean = False
        If lo_Include IsNot Nothing AndAlso Not IsDBNull(lo_Include) Then lb_Include = CBool(lo_Include)

        ' The holidays come from the list linked to the employee through Employee.hlID. They are
        ' loaded once and scanned for every day.
        Dim ldt_Holiday As DataTable = wf_Fill("SELECT HolidayList.hllDate, HolidayList.hllName FROM HolidayList" & _
                                               " INNER JOIN Employee ON Employee.hlID = HolidayList.hlID WHERE Employee.empID = ?", al_EmpID)
        Dim ldt_Day As Date = adt_From.Date
        ' The time of day is dropped from both ends. When adt_From is after adt_To no rows are
        ' added, so wf_LeaveDays returns 0.
        While ldt_Day <= adt_To.Date
            Dim ls_Holiday As String = ""
            For Each ldr_Hol As DataRow In ldt_Holiday.Rows
                If Not IsDBNull(ldr_Hol("hllDate")) AndAlso CDate(ldr_Hol("hllDate")).Date = ldt_Day Then
                    ' A null or empty name becomes "Holiday", so any non-empty Holiday value marks
                    ' a listed day, which the Counted test depends on.
                    ls_Holiday = IIf(IsDBNull(ldr_Hol("hllName")), "Holiday", ldr_Hol("hllName"))
                    If ls_Holiday = "" Then ls_Holiday = "Holiday"
                    Exit For
                End If
            Next
            ' Example: Friday to Monday, with Saturday and Sunday listed and lvIncludeHoliday
            ' false, gives 4 rows with 2 counted.
            ldt_Days.Rows.Add(ldt_Day, ls_Holiday, lb_Include Or ls_Holiday = "")
            ldt_Day = ldt_Day.AddDays(1)
        End While
        Return ldt_Days
    End Function

    Public Shared Function wf_LeaveDays(ByVal al_EmpID As Long, ByVal al_LvID As Long, ByVal adt_From As Date, ByVal adt_To As Date) As Long
        ' DataTable.Select filters on the Counted column; the length of the returned row array is
        ' the day count.
        Return wf_LeaveDayList(al_EmpID, al_LvID, adt_From, adt_To).Select("Counted = True").Length
    End Function

    Private Sub wp_CheckRightsOnLoad()
        Try
            If wb_MyLeave Then
                ' A gl_ProfileID of -1 skips the rights lookup, which leaves the buttons as the
                ' designer set them.
                If gl_ProfileID <> -1 Then
                    gp_CheckModuleRights(eModules.My_Leave_Request, wb_Add, wb_Modify, wb_Delete)
                    btnNew.Enabled = wb_Add
                    ' Save serves both inserts and updates, so holding either right enables it.
                    btnSave.Enabled = wb_Add Or wb_Modify
                    btnDelete.Enabled = wb_Delete
                End If
            Else
                ' The managers' views only list the requests; approving is done in frmApproveLeave.
                btnNew.Visible = False
                ' Each toolbar separator is hidden with its button so no stray dividers remain.
                tssNew.Visible = False
                btnSave.Visible = False
                tssSave.Visible = False
                btnDelete.Visible = False
                tssDelete.Visible = False
                ' The grid stays clickable, so wp_Retrieve still shows a row's details in these
                ' disabled fields.
                dtpStartDate.Enabled = False
                dtpEndDate.Enabled = False
                cboLeaveType.Enabled = False
                txtNotes.ReadOnly = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Parameterised SQL"

    Private Shared Function wf_Fill(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object) As DataTable
        ' The values bind in order to the '?' markers. Every caller here builds its SQL from fixed
        ' text and passes user input only as values.
        Return clsDataStore.Access.FillStatement(as_SQL, Nothing, ao_Values)
    End Function

    Private Shared Sub wp_Execute(ByVal as_SQL As String, ByVal ParamArray ao_Values() As Object)
        ' Errors are not caught here; each caller's Try handles them.
        clsDataStore.Access.UpdateStatement(as_SQL, ao_Values)
    End Sub

#End Region

End Class
