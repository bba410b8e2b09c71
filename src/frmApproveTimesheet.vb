''' <summary>
''' Lets a manager approve or reject timesheet submissions from employees who report to the
''' logged-in user, with one grid row per submission. On load the form checks module rights, builds
''' odt_Approve with a fixed column order and binds it to grdApp. It then fills that table either
''' for the single submission set through StmID or for all pending ones, styles the grid columns by
''' position and caches the row count. Approve and Reject ticks are kept mutually exclusive per row,
''' and ticking Reject opens frmRejectReason, whose per-day table is stored per stmID in odt_Dates.
''' Save validates, writes every decided row in one transaction through wp_Edit, then clears and
''' refills the grid; row clicks record the chosen submission so the menu items can open summary and
''' daily timesheet forms for it.
''' </summary>
Public Class frmApproveTimesheet
    Implements IMaster

#Region " Enums "
#End Region

#Region " Declarations "
    ''' <summary>
    ''' Module rights filled by gp_CheckModuleRights in wp_CheckRightsOnLoad; wb_Add and wb_Modify
    ''' decide whether the New and Save toolbar buttons are enabled, both at load and on each grid
    ''' click.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean

    ''' <summary>
    ''' Backing table of grdApp, created and bound in wp_DataTable at load and filled by wp_Fill or
    ''' wp_FillGrdByStmID. wf_Isvalid and wp_Edit read only this table, so the Approve and Reject
    ''' ticks must reach it, not just the grid, before Save is pressed.
    ''' </summary>
    Private odt_Approve As DataTable
    ''' <summary>
    ''' Holds the rejected days returned by frmRejectReason for the most recent rejection, and in
    ''' wp_Edit those of the row being saved.
    ''' </summary>
    Private odt_Date As New DataTable
    ''' <summary>
    ''' Rejected days returned by frmRejectReason, kept per stmID.
    ''' </summary>
    Private odt_Dates As New System.Collections.Generic.Dictionary(Of Long, DataTable)

    ''' <summary>
    ''' AppStaticID of the row last content-clicked in the grid; it is the primary key used to find
    ''' that row in odt_Approve and is handed to frmRejectReason.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' Submission ID. When set through StmID before load it limits the form to that one submission;
    ''' afterwards every grid row click overwrites it with the clicked row's stmID for the menu
    ''' forms.
    ''' </summary>
    Private wl_StmID As Long
    ''' <summary>
    ''' Employee of the clicked submission, passed to the summary and daily timesheet forms.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Grid row count cached by wp_RowCount after each fill. chkAppAll_CheckedChanged loops from 0
    ''' to wl_RowCount - 1, so it must be refreshed every time the table is refilled.
    ''' </summary>
    Private wl_RowCount As Long
    ''' <summary>
    ''' Period of the clicked submission held as yyyy-MM-dd text, handed to the summary, daily
    ''' timesheet and reject reason forms.
    ''' </summary>
    Private ws_FromDate As String
    Private ws_ToDate As String
    Private ws_EmpName As String
    ''' <summary>
    ''' Unformatted From Date of the clicked row, passed on as the daily timesheet form's
    ''' DisplayDate.
    ''' </summary>
    Private ws_DisDate As String

#End Region

#Region " Properties "
    Private wl_ModID As Long

    ''' <summary>
    ''' A value above zero set before the form loads makes the load call wp_FillGrdByStmID for that
    ''' submission instead of wp_Fill.
    ''' </summary>
    Public Property StmID() As Long
        Get
            Return wl_StmID
        End Get
        Set(ByVal Value As Long)
            wl_StmID = Value
        End Set
    End Property

    Public Property LoadAppTms() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property

#End Region

#Region " Interface Functions "
    ''' <summary>
    ''' Returns True only if the loop finishes without flagging a row. Every Rejected row needs a
    ''' non-empty stmStatusReason, while a row with neither box ticked passes and stays pending. The
    ''' function result is never assigned on the failing paths or in the Catch, so those return
    ''' False and btnSave_Click then skips the save.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            Dim lb_Valid As Boolean = True
            Dim ll_Stat As Long
            For Each dr As DataRow In odt_Approve.Rows
                If dr("Approve") = True Then
                    ll_Stat = modLogin.eSysChild.Approved
                ElseIf dr("Reject") = True Then
                    ll_Stat = modLogin.eSysChild.Rejected
                Else
                    ll_Stat = modLogin.eSysChild.Submitted
                End If

                If ll_Stat = 0 Then
                    lb_Valid = False
                    epAppTimesheet.SetError(grdApp, "Please give the status to the Timesheet")
                    Exit For
                End If

                ' Rejected rows must carry a reason. The loop does not stop here, so later rows
                ' are still examined.
                If dr("Reject") = True Then
                    If IsDBNull(dr("stmStatusReason")) OrElse dr("stmStatusReason") = "" Then
                        lb_Valid = False
                        epAppTimesheet.SetError(grdApp, "Please give the reject reason to the timesheet")
                    Else
                        epAppTimesheet.SetError(grdApp, "")
                    End If
                End If
            Next
            If lb_Valid = False Then Exit Function
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    ''' <summary>
    ''' Resets the form before a refill: unticks approve-all, empties odt_Approve and the stored
    ''' reject days, clears the grid error and reapplies the load-time rights. Clear removes rows
    ''' but keeps the columns, so wp_Fill can fill the same table again without calling
    ''' wp_DataTable.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Runs first, while the rows still exist. If the box was ticked and no row is ticked
            ' Reject, the change handler sets Approve back to False on each cached row before the
            ' table is emptied.
            chkAppAll.CheckState = CheckState.Unchecked
            odt_Approve.Clear()
            ' Dropping the per-stmID reject days means a day list picked before the clear is never
            ' applied to a refilled row that has the same stmID.
            odt_Dates.Clear()
            epAppTimesheet.SetError(grdApp, "")

            'Call the Function to check the Rights of the Current User on Current Form
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    ''' <summary>
    ''' Writes every decided row in one transaction: the SubmitTimesheet header gets status, reason,
    ''' reviewing manager and status date, then the row's Timesheet days are updated. Any exception
    ''' rolls back all rows and is rethrown, so btnSave_Click shows the message and skips the clear
    ''' and refill, leaving the ticks on screen. The success message appears only after the commit.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ll_Status As Long
        Dim ls_sql As String
        Dim ls_Reason As String
        Dim lobjclear As New ClsConditionBuilder
        Dim lobj_trans As New clsDataStore.Access.Transaction
        Try
            Dim ls_Date As String = "'" & Format(Today, "yyyy-MM-dd") & "'"
            lobj_trans.BeginTransaction()
            For Each dr As DataRow In odt_Approve.Rows
                If dr("Approve") = True Then
                    ll_Status = modLogin.eSysChild.Approved
                ElseIf dr("Reject") = True Then
                    ll_Status = modLogin.eSysChild.Rejected
                Else
                    ' A row with neither box ticked is left as it is, pending.
                    ll_Status = modLogin.eSysChild.Submitted
                End If
                If ll_Status = modLogin.eSysChild.Submitted Then Continue For
                If IsDBNull(dr("stmStatusReason")) Then
                    ls_Reason = ""
                Else
                    ls_Reason = dr("stmStatusReason")
                    ' Each single quote is doubled so the reason can sit inside the quoted SQL
                    ' literal; a reason typed as Don't submit is sent as Don''t submit.
                    ls_Reason = ls_Reason.Replace("'", "''")
                End If

                ' gl_EmpID records the logged-in user as the reviewing manager, and the status
                ' date is formatted from gdt_SQLDate rather than from the local clock.
                ls_sql = "UPDATE SubmitTimesheet SET stmStatus_syscID = " & ll_Status & "," _
                & " stmStatusReason = '" & ls_Reason & "'," _
                & " stmReportingMngr_empID = " & gl_EmpID & "," _
                & " stmStatusDate = '" & Format(gdt_SQLDate, "yyyy-MM-dd") & "'" _
                & " WHERE stmID = " & dr("stmID")
                ' Queued on the shared transaction; nothing is final until CommitTransaction runs
                ' after the loop.
                lobj_trans.UpdateStatement(ls_sql)

                ' A rejection touches only the days stored for this row's stmID. With no stored
                ' table, the fresh empty one causes no Timesheet day updates, and only the header
                ' becomes Rejected.
                If ll_Status = 5 Then   'Rejected
                    odt_Date = New DataTable
                    If odt_Dates.ContainsKey(CLng(dr("stmID"))) Then odt_Date = odt_Dates(CLng(dr("stmID")))
                    If odt_Date.Rows.Count > 0 Then
                        'This Code is to Update the Timesheet notes From the Reject alert
                        For Each drow As DataRow In odt_Date.Rows
                            ' Days not marked IsUnApproved return to Submitted and marked days
                            ' become Rejected, each matched on stmID and tmDate. For example, a
                            ' five-day table with two marked days produces three Submitted updates
                            ' and two Rejected updates.
                            If drow("IsUnApproved") = False Then
                                lobjclear = New ClsConditionBuilder
                                ls_sql = "UPDATE Timesheet SET tmStatus_syscID = " & modLogin.eSysChild.Submitted & ""
                                lobjclear.BaseQuery = ls_sql
                                lobjclear.Add("stmID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, dr("stmID"), Nothing, True)
                                lobjclear.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, drow("Date"), Nothing, True)
                                ls_sql = lobjclear.GetQuery()
                                lobj_trans.UpdateStatement(ls_sql)
                            ElseIf drow("IsUnApproved") = True Then
                                lobjclear = New ClsConditionBuilder
                                ls_sql = "UPDATE Timesheet SET tmStatus_syscID = " & modLogin.eSysChild.Rejected & ""
                                lobjclear.BaseQuery = ls_sql
                                lobjclear.Add("stmID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, dr("stmID"), Nothing, True)
                                lobjclear.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, drow("Date"), Nothing, True)
                                ls_sql = lobjclear.GetQuery()
                                lobj_trans.UpdateStatement(ls_sql)
                            End If
                        Next
                    End If
                ElseIf ll_Status = 6 Then   'Approved
                    ' Approval updates every Timesheet row of the submission at once, with no
                    ' per-day choice.
                    ls_sql = "UPDATE Timesheet  SET tmStatus_syscID = " & modLogin.eSysChild.Approved & "" _
                    & " WHERE stmID = " & dr("stmID") & ""
                    lobj_trans.UpdateStatement(ls_sql)
                End If
            Next
            lobj_trans.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lobj_trans.RollbackTransaction()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads every submission still in Submitted status whose employee reports to the logged-in
    ''' user, then computes the Total Days, Leave and Present columns for each row with separate
    ''' scalar queries. Any error is shown in a message box and leaves the rows already computed as
    ''' they are.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ll_Count, ll_WorkDays, ll_presentdays, ll_leaves, ll_halfdayLeaves As Double
        Dim ll_Totaldays, ll_Holidays As Double
        Dim lobjclear As New ClsConditionBuilder
        Dim ls_sql As String
        Try

            ' The LEFT JOIN from SubmitTimesheet keeps submissions that have no Timesheet rows,
            ' and their hour sums come back null. HAVING filters after grouping, so
            ' empReportingMngr_empID and stmNotes must stay in the GROUP BY list.
            ls_sql = "SELECT SubmitTimesheet.stmID,SubmitTimesheet.stmFromDate, SubmitTimesheet.stmToDate,Employee.empName, SUM(tmNoOfHours) AS [Total Hrs], SUM(tmOTHours) AS [OT Hrs], SubmitTimesheet.stmDate, SubmitTimesheet.stmStatusReason, SubmitTimesheet.stmStatusDate,SubmitTimesheet.stmLastRejectReason, SubmitTimesheet.stmStatus_syscID,Employee.empID, Employee.empReportingMngr_empID,stmNotes " _
            & " FROM (SubmitTimesheet " _
            & " LEFT JOIN Timesheet ON timesheet.stmid = SubmitTimesheet.stmid) LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID " _
            & " GROUP BY timesheet.stmid, SubmitTimesheet.stmID,SubmitTimesheet.stmDate, SubmitTimesheet.stmFromDate,SubmitTimesheet.stmToDate, SubmitTimesheet.stmStatusReason, SubmitTimesheet.stmLastRejectReason, SubmitTimesheet.stmStatusDate,SubmitTimesheet.stmStatus_syscID, Employee.empName,Employee.empID,Employee.empReportingMngr_empID,stmNotes" _
            & " HAVING SubmitTimesheet.stmStatus_syscID = " & modLogin.eSysChild.Submitted & " AND empReportingMngr_empID = " & gl_EmpID
            ' Fills the table prepared by wp_DataTable; the columns the query does not return
            ' (Approve, Reject, Total Days, Present, Leave) keep the defaults set there until they
            ' are computed below.
            clsDataStore.Access.FillStatement(ls_sql, odt_Approve)

            For Each dr2 As DataRow In odt_Approve.Rows

                'Leaves
                lobjclear = New ClsConditionBuilder
                ' Counts this employee's holiday days (hllID not zero) within the submission's
                ' period. The period is matched on tmDate rather than on stmID.
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet"
                lobjclear.BaseQuery = ls_sql
                lobjclear.Add("tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dr2("stmFromDate"), Nothing, True)
                lobjclear.Add("tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dr2("stmToDate"), Nothing, True)
                lobjclear.Add("hllID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
                lobjclear.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, dr2("empID"), Nothing, True)
                ls_sql = lobjclear.GetQuery()
                ll_Holidays = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), 0, clsDataStore.Access.GetSingleValue(ls_sql))

                'Total Days
                ls_sql = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "stmFromDate", "stmToDate") _
                   & " FROM SubmitTimesheet WHERE stmID = " & dr2("stmID")
                ' The day difference between the submission dates gets one added because both ends
                ' count: a Monday-to-Sunday week differs by 6 and gives 7.
                ll_Totaldays = clsDataStore.Access.GetSingleValue(ls_sql)
                ll_Totaldays += 1

                'Present
                ls_sql = "SELECT Count(tmDate) FROM Timesheet " _
                & " WHERE stmID = " & dr2("stmID") & "" _
                & " AND rlID <> 0" _
                & " AND empID = " & dr2("empID")
                ll_presentdays = clsDataStore.Access.GetSingleValue(ls_sql)

                'HalfDayleave
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                          & " WHERE stmID = " & dr2("stmID") & "" _
                          & " AND lvID <> 0" _
                          & " AND empID = " & dr2("empID") & "" _
                          & " AND lvType_syscID = " & modLogin.eSysChild.HalfDay
                ll_halfdayLeaves = clsDataStore.Access.GetSingleValue(ls_sql)

                'LeaveDays
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                   & " WHERE stmID = " & dr2("stmID") & "" _
                   & " AND lvID <> 0" _
                   & " AND empID = " & dr2("empID") & "" _
                   & " AND lvType_syscID <> 0 "

                ' Counts this submission's days that carry any leave (lvID and lvType_syscID not
                ' zero).
                ll_leaves = clsDataStore.Access.GetSingleValue(ls_sql)
                ' Each leave entry counts as half a day, rounded to two places: 3 entries give
                ' 1.5.
                ll_leaves = Math.Round(ll_leaves / 2, 2)

                ll_presentdays += ll_halfdayLeaves
                dr2("Leave") = ll_leaves

                ' Total Days shows the inclusive length of the period, not the number of Timesheet
                ' rows.
                dr2("Total Days") = ll_Totaldays

                'Total WWorkingDays
                ll_WorkDays = ll_Totaldays - ll_Holidays

                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                    & " WHERE stmID = " & dr2("stmID") & "" _
                    & " AND hllID = 0" _
                    & " AND empID = " & dr2("empID")
                ' Counts this submission's days that are not holidays.
                ll_Count = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), 0, clsDataStore.Access.GetSingleValue(ls_sql))
                ' Present is that count minus the halved leave: 10 non-holiday days with 3 leave
                ' entries give 10 - 1.5 = 8.5.
                dr2("Present") = ll_Count - ll_leaves

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub

#End Region

#Region " Form Events "
    Private Sub frmApproveTimesheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Releases the shared form reference, so the next request to open this screen creates
            ' a new instance. This follows the same check-for-Nothing pattern that
            ' tsmiDlyTimesheet_Click uses.
            objfrmApproveTimesheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: wp_DataTable must create and bind the table before either fill writes to it,
    ''' and wp_AddTblStyles can style columns by index only once they exist. wp_RowCount runs last
    ''' so the approve-all loop sees the filled row count.
    ''' </summary>
    Private Sub frmApproveTimesheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Call the function to check the rights of the user on load
            wp_CheckRightsOnLoad()

            'Call the Function for the DataTable Creation for Binding to  Controls
            wp_DataTable()

            'Call The function to Fill From the StmID Selected
            If wl_StmID > 0 Then
                wp_FillGrdByStmID()
            Else
                wp_Fill()
            End If

            'Call the Proc to set the styles and Headertext for Table
            wp_AddTblStyles()

            'Fill RowCount Variable
            wp_RowCount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Control Events "
    'Raised by All Clear Condmenu And Clear ToolBar button
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            'Call the Function to Clear the Form
            wp_Clear()
            'Refill the Grid
            wp_Fill()
            ' Recaches the row count for the approve-all loop after the refill.
            wp_RowCount()
            'Remove Grid Selection
            grdApp.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Saves only when the grid has rows and validation passes. An exception from wp_Edit arrives
    ''' in this Catch after its rollback, and the form keeps its unsaved ticks.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            'Checks whether the Grid is Empty or not By comparing the Rowcount
            If grdApp.Rows.Count > 0 Then
                'All the mandatory fields are Entered or selected from the List Then it returns TRUE
                If wf_Isvalid() = True Then
                    'Call the function to Save the data
                    wp_Edit()
                    'Call the Function to Clear the Form
                    wp_Clear()
                    'Call the function to Fill Datagrid
                    wp_Fill()
                    wp_RowCount()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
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
    ''' Records the clicked submission's fields for the menu forms and the reject dialog, and
    ''' reapplies the modify right to Save. The four menu items are shown once a row with stmID
    ''' above zero is clicked and are not hidden again here.
    ''' </summary>
    Private Sub grdApp_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdApp.CellClick
        Try
            'Checks whether the Grid is Empty or not By comparing the Rowcount
            If grdApp.RowCount > 0 Then

                'Call the function to check the Rights of the user while the Row is clicked in the Grid
                wp_CheckRightsOnGridClick()
                wl_StmID = grdApp.Item("stmID", grdApp.CurrentRow.Index).Value
                ' The dates are stored as yyyy-MM-dd text; the reject dialog converts them back
                ' with CDate.
                ws_FromDate = Format(grdApp.Item("stmFromDate", grdApp.CurrentRow.Index).Value, "yyyy-MM-dd")
                ws_ToDate = Format(grdApp.Item("stmToDate", grdApp.CurrentRow.Index).Value, "yyyy-MM-dd")
                ws_DisDate = grdApp.Item("stmFromDate", grdApp.CurrentRow.Index).Value
                ws_EmpName = grdApp.Item("empName", grdApp.CurrentRow.Index).Value
                wl_EmpID = grdApp.Item("empID", grdApp.CurrentRow.Index).Value
                If wl_StmID > 0 Then
                    tsmiSDW.Visible = True
                    tsmiSPW.Visible = True
                    tsmiSTW.Visible = True
                    tsmiDlyTimesheet.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Approve and Reject exclusive for the clicked row by making the opposite cell read-only
    ''' while one is ticked. It opens frmRejectReason only when the click landed on a ticked Reject
    ''' cell.
    ''' </summary>
    Private Sub grdApp_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdApp.CellContentClick
        Try
            'Checks whether the Grid is Empty or not By comparing the Rowcount
            If grdApp.Rows.Count > 0 Then
                ' Moves focus off the grid so the checkbox edit ends before the row's values are
                ' read below.
                Button1.Focus()
                wl_StaticID = grdApp.Item("AppStaticID", grdApp.CurrentRow.Index).Value
                Dim ldr As DataRow = odt_Approve.Rows.Find(wl_StaticID)
                ' The table index doubles as the grid row index, which holds while the grid shows
                ' the table rows in their stored order.
                Dim i As Long = odt_Approve.Rows.IndexOf(ldr)
                If odt_Approve.Rows(i)("Approve") = True Then
                    grdApp.Rows(i).Cells("Reject").ReadOnly = True
                ElseIf odt_Approve.Rows(i)("Approve") = False Then
                    grdApp.Rows(i).Cells("Reject").ReadOnly = False
                End If
                If odt_Approve.Rows(i)("Reject") = True Then
                    grdApp.Rows(i).Cells("Approve").ReadOnly = True
                ElseIf odt_Approve.Rows(i)("Reject") = False Then
                    grdApp.Rows(i).Cells("Approve").ReadOnly = False
                End If
                If odt_Approve.Rows(i)("Reject") = True And grdApp.Columns(grdApp.CurrentCell.ColumnIndex).HeaderText = "Reject" Then
                    ' The dialog receives the shared odt_Approve, the row's AppStaticID and the
                    ' period from the last CellClick; its DateTbl is read only after ShowDialog
                    ' returns.
                    Dim lo_Reason As New frmRejectReason
                    lo_Reason.StaticID = wl_StaticID
                    lo_Reason.SubmitTimesheet = odt_Approve
                    lo_Reason.FromDate = CDate(ws_FromDate)
                    lo_Reason.ToDate = CDate(ws_ToDate)
                    lo_Reason.ShowDialog()
                    ' The dialog's date table is kept for this row's stmID, replacing any earlier
                    ' one for it. wp_Edit applies it to that rejected row only.
                    odt_Date = lo_Reason.DateTbl
                    odt_Dates(CLng(odt_Approve.Rows(i)("stmID"))) = odt_Date
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmSummary as variant 1, the date-wise summary; only this variant also passes StmID
    ''' and EmpName. The cursor is reset after the Try, so it returns to the arrow even when an
    ''' exception is caught.
    ''' </summary>
    Private Sub tsmiSDW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSDW.Click
        'This Cursor property used to set the Mouse cursor Display.This will Change the Cursor When the Mouse is Moved.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_AppDW As New frmSummary
            lo_AppDW.MeText = "Date Wise Summary"
            lo_AppDW.LoadSummary = 1
            lo_AppDW.StmID = wl_StmID
            lo_AppDW.stmFromDate = ws_FromDate
            lo_AppDW.stmToDate = ws_ToDate
            lo_AppDW.EmpName = ws_EmpName
            lo_AppDW.EmpID = wl_EmpID
            lo_AppDW.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Variant 2, the project-wise summary, gets only the period and the employee ID, not the
    ''' submission.
    ''' </summary>
    Private Sub tsmiSPW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSPW.Click
        'This Cursor property used to set the Mouse cursor Display.This will Change the Cursor When the Mouse is Moved.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_AppDW As New frmSummary
            lo_AppDW.MeText = "Project Wise Summary"
            lo_AppDW.LoadSummary = 2
            lo_AppDW.stmFromDate = ws_FromDate
            lo_AppDW.stmToDate = ws_ToDate
            lo_AppDW.EmpID = wl_EmpID
            lo_AppDW.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Variant 3, the task-wise summary, gets the same inputs as the project-wise one.
    ''' </summary>
    Private Sub tsmiSTW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSTW.Click
        'This Cursor property used to set the Mouse cursor Display.This will Change the Cursor When the Mouse is Moved.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_AppDW As New frmSummary
            lo_AppDW.MeText = "Task Wise Summary"
            lo_AppDW.LoadSummary = 3
            lo_AppDW.stmFromDate = ws_FromDate
            lo_AppDW.stmToDate = ws_ToDate
            lo_AppDW.EmpID = wl_EmpID
            lo_AppDW.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only one daily timesheet form exists at a time. Its period and employee are set only when it
    ''' is created, so an already open form is just focused and keeps the values it was opened with.
    ''' </summary>
    Private Sub tsmiDlyTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDlyTimesheet.Click
        'This Cursor property used to set the Mouse cursor Display.This will Change the Cursor When the Mouse is Moved.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Checks whether the Form is already Contained in the Collection or not
            If IsNothing(objfrmDailyTimesheet) = True Then
                ' Form is not in the Collection then the new Form is created
                objfrmDailyTimesheet = New frmDailyTimesheet
                'Set the ParentForm of the Child window.
                objfrmDailyTimesheet.MdiParent = ow_Main
                objfrmDailyTimesheet.FromDate = ws_FromDate
                objfrmDailyTimesheet.ToDate = ws_ToDate
                objfrmDailyTimesheet.EmpName = ws_EmpName
                objfrmDailyTimesheet.EmpID = wl_EmpID
                objfrmDailyTimesheet.DisplayDate = ws_DisDate
                'Display the form
                objfrmDailyTimesheet.Show()
            Else
                'To bring on top if it is already existing but is it minimized or behind some other form
                objfrmDailyTimesheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Ticks or clears Approve on every cached row in both the grid and odt_Approve, and locks or
    ''' unlocks Reject to match. If any row is already ticked Reject, the handler returns at once,
    ''' so approve-all never overrides a rejection, though the check box itself stays in its new
    ''' state.
    ''' </summary>
    Private Sub chkAppAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppAll.CheckedChanged
        Try
            'Checks whether the Grid is Empty or not By comparing the Rowcount
            If grdApp.RowCount > 0 Then

                For Each dr As DataRow In odt_Approve.Rows
                    If dr("Reject") = True Then
                        Exit Sub
                    End If
                Next

                If chkAppAll.CheckState = CheckState.Checked Then
                    ' Rows are addressed by index in both the grid and the table, which relies on
                    ' both having the same order and on wl_RowCount matching the current fill.
                    For ll_i As Long = 0 To wl_RowCount - 1
                        grdApp.Rows(ll_i).Cells("Approve").Value = "TRUE"
                        odt_Approve.Rows(ll_i)("Approve") = "TRUE"
                        grdApp.Rows(ll_i).Cells("Reject").ReadOnly = True
                    Next
                Else
                    For ll_i As Long = 0 To wl_RowCount - 1
                        grdApp.Rows(ll_i).Cells("Approve").Value = "FALSE"
                        odt_Approve.Rows(ll_i)("Approve") = "FALSE"
                        grdApp.Rows(ll_i).Cells("Reject").ReadOnly = False
                    Next
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Private Functions and Subs "
    ''' <summary>
    ''' Builds odt_Approve with a fixed column order. wp_AddTblStyles styles the grid columns by
    ''' position 0 to 19, so inserting or reordering a column here shifts every header and
    ''' visibility setting there. The defaults let query-filled rows show zeros and unticked boxes
    ''' until they are computed.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Approve = New DataTable

            odt_Approve.Columns.Add().ColumnName = "AppStaticID"
            odt_Approve.Columns("AppStaticID").DataType = System.Type.GetType("System.Int64")
            ' AppStaticID is the primary key and auto-increments from 1, giving each loaded row a
            ' unique key that Rows.Find uses in grdApp_CellContentClick.
            odt_Approve.PrimaryKey = New DataColumn() {odt_Approve.Columns("AppStaticID")}
            odt_Approve.Columns("AppStaticID").AutoIncrement = True
            odt_Approve.Columns("AppStaticID").AutoIncrementSeed = 1

            odt_Approve.Columns.Add().ColumnName = "stmID"
            odt_Approve.Columns("stmID").DataType = System.Type.GetType("System.Int64")
            odt_Approve.Columns("stmID").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "stmFromDate"
            odt_Approve.Columns("stmFromDate").DataType = System.Type.GetType("System.DateTime")

            odt_Approve.Columns.Add().ColumnName = "stmToDate"
            odt_Approve.Columns("stmToDate").DataType = System.Type.GetType("System.DateTime")

            odt_Approve.Columns.Add().ColumnName = "empName"
            odt_Approve.Columns("empName").DataType = System.Type.GetType("System.String")
            odt_Approve.Columns("empName").DefaultValue = ""

            odt_Approve.Columns.Add().ColumnName = "Total Hrs"
            odt_Approve.Columns("Total Hrs").DataType = System.Type.GetType("System.Double")
            odt_Approve.Columns("Total Hrs").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "OT Hrs"
            odt_Approve.Columns("OT Hrs").DataType = System.Type.GetType("System.Double")
            odt_Approve.Columns("OT Hrs").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "Total Days"
            odt_Approve.Columns("Total Days").DataType = System.Type.GetType("System.Double")
            odt_Approve.Columns("Total Days").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "Present"
            odt_Approve.Columns("Present").DataType = System.Type.GetType("System.Double")
            odt_Approve.Columns("Present").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "Leave"
            odt_Approve.Columns("Leave").DataType = System.Type.GetType("System.Double")
            odt_Approve.Columns("Leave").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "empID"
            odt_Approve.Columns("empID").DataType = System.Type.GetType("System.Int64")
            odt_Approve.Columns("empID").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "stmDate"
            odt_Approve.Columns("stmDate").DataType = System.Type.GetType("System.DateTime")

            odt_Approve.Columns.Add().ColumnName = "stmStatusDate"
            odt_Approve.Columns("stmStatusDate").DataType = System.Type.GetType("System.DateTime")

            odt_Approve.Columns.Add().ColumnName = "stmStatus_syscID"
            odt_Approve.Columns("stmStatus_syscID").DataType = System.Type.GetType("System.Int64")
            odt_Approve.Columns("stmStatus_syscID").DefaultValue = 0

            ' Approve and Reject exist only on the form, default to False and decide the status
            ' wp_Edit writes for each row.
            odt_Approve.Columns.Add().ColumnName = "Approve"
            odt_Approve.Columns("Approve").DataType = Type.GetType("System.Boolean")
            odt_Approve.Columns("Approve").DefaultValue = False

            odt_Approve.Columns.Add().ColumnName = "Reject"
            odt_Approve.Columns("Reject").DataType = Type.GetType("System.Boolean")
            odt_Approve.Columns("Reject").DefaultValue = False

            odt_Approve.Columns.Add().ColumnName = "stmStatusReason"
            odt_Approve.Columns("stmStatusReason").DataType = Type.GetType("System.String")
            odt_Approve.Columns("stmStatusReason").DefaultValue = ""

            odt_Approve.Columns.Add().ColumnName = "stmLastRejectReason"
            odt_Approve.Columns("stmLastRejectReason").DataType = Type.GetType("System.String")
            odt_Approve.Columns("stmLastRejectReason").DefaultValue = ""

            odt_Approve.Columns.Add().ColumnName = "stmNotes"
            odt_Approve.Columns("stmNotes").DataType = Type.GetType("System.String")
            odt_Approve.Columns("stmNotes").DefaultValue = ""
            ' wp_Fill's query adds this column too; made here so the grid, bound before the fill, shows it as column 19.
            odt_Approve.Columns.Add("empReportingMngr_empID", GetType(Long))

            ' Binding happens before any fill, so rows added later appear in the grid directly.
            wp_FillGrdApp()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGrdApp()
        Try
            With Me
                .grdApp.DataSource = odt_Approve
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the key and ID columns, makes every displayed column read-only and leaves only Approve
    ''' (14) and Reject (15) editable. The indexes match the order built in wp_DataTable.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            With Me.grdApp
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "From Date"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "To Date"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Name"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Total Hours"
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "OT Hours"
                .Columns(6).Width = 80
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Total Days"
                .Columns(7).Width = 100
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Present Days"
                .Columns(8).Width = 120
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Leave"
                .Columns(9).Width = 80
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(10).Visible = False
                .Columns(11).Visible = False
                .Columns(12).Visible = False
                .Columns(13).Visible = False

                .Columns(14).HeaderText = "Approve"
                .Columns(14).Width = 100
                .Columns(14).Resizable = DataGridViewTriState.True
                .Columns(14).ReadOnly = False
                .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(15).HeaderText = "Reject"
                .Columns(15).Width = 100
                .Columns(15).Resizable = DataGridViewTriState.True
                .Columns(15).ReadOnly = False
                .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(16).HeaderText = "Status Reason"
                .Columns(16).Width = 120
                .Columns(16).Resizable = DataGridViewTriState.True
                .Columns(16).ReadOnly = True
                .Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(17).HeaderText = "Last Reject Reason"
                .Columns(17).Width = 150
                .Columns(17).Resizable = DataGridViewTriState.True
                .Columns(17).ReadOnly = True
                .Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(18).HeaderText = "Submit Notes"
                .Columns(18).Width = 120
                .Columns(18).Resizable = DataGridViewTriState.True
                .Columns(18).ReadOnly = True
                .Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 19 is the reporting manager ID added last in wp_DataTable and is kept
                ' hidden.
                .Columns(19).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the same layout as wp_Fill but only for the submission in wl_StmID, building its SQL
    ''' inline rather than with the condition builder. Its query starts from Timesheet, so a
    ''' submission with no Timesheet rows returns nothing.
    ''' </summary>
    Private Sub wp_FillGrdByStmID()

        Try
            Dim ll_Count, ll_WorkDays, ll_presentdays, ll_leaves, ll_halfdayLeaves As Double
            Dim ll_Totaldays, ll_Holidays As Double
            Dim ls_sql As String

            ' Shows the chosen submission only while it is still Submitted and its employee reports
            ' to the logged-in user.
            ls_sql = "SELECT SubmitTimesheet.stmID,SubmitTimesheet.stmFromDate, SubmitTimesheet.stmToDate,Employee.empName, SUM(tmNoOfHours) AS [Total Hrs]" _
           & ",SUM(tmOTHours) AS [OT Hrs], SubmitTimesheet.stmDate, SubmitTimesheet.stmStatusReason, SubmitTimesheet.stmStatusDate,SubmitTimesheet.stmLastRejectReason, SubmitTimesheet.stmStatus_syscID,Employee.empID  FROM Timesheet LEFT JOIN SubmitTimesheet ON timesheet.stmid = SubmitTimesheet.stmid LEFT JOIN Employee ON SubmitTimesheet.empID = Employee.empID  GROUP BY timesheet.stmid, SubmitTimesheet.stmID,SubmitTimesheet.stmDate, SubmitTimesheet.stmFromDate,SubmitTimesheet.stmToDate, SubmitTimesheet.stmStatusReason, SubmitTimesheet.stmLastRejectReason, SubmitTimesheet.stmStatusDate,SubmitTimesheet.stmStatus_syscID, Employee.empName,Employee.empID,Employee.empReportingMngr_empID HAVING SubmitTimesheet.stmStatus_syscID = " & modLogin.eSysChild.Submitted & " AND  SubmitTimesheet.stmID = " & wl_StmID & " AND Employee.empReportingMngr_empID = " & gl_EmpID
            clsDataStore.Access.FillStatement(ls_sql, odt_Approve)

            For Each dr2 As DataRow In odt_Approve.Rows

                'Leaves
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet WHERE tmDate >= '" & Format(dr2("stmFromDate"), "yyyy-MM-dd") & "'" _
                    & " AND tmDate <= '" & Format(dr2("stmToDate"), "yyyy-MM-dd") & "'" _
                    & " AND hllID <> 0 AND empID = " & dr2("empID")
                ll_Holidays = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), 0, clsDataStore.Access.GetSingleValue(ls_sql))

                'Total Days
                ls_sql = "SELECT DATEDIFF(Day,stmFromDate,stmToDate) " _
                    & " FROM SubmitTimesheet WHERE stmID = " & dr2("stmID")
                ' Uses DATEDIFF(Day, ...) directly, then adds one for the inclusive period as
                ' wp_Fill does.
                ll_Totaldays = clsDataStore.Access.GetSingleValue(ls_sql)
                ll_Totaldays += 1

                'Present
                ls_sql = "SELECT Count(tmDate) FROM Timesheet " _
                & " WHERE stmID = " & dr2("stmID") & "" _
                & " AND rlID <> 0" _
                & " AND empID = " & gl_EmpID
                ll_presentdays = clsDataStore.Access.GetSingleValue(ls_sql)

                'HalfDayleave
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                       & " WHERE stmID = " & dr2("stmID") & "" _
                       & " AND lvID <> 0" _
                       & " AND empID = " & gl_EmpID
                ll_halfdayLeaves = clsDataStore.Access.GetSingleValue(ls_sql)

                'LeaveDays
                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                   & " WHERE stmID = " & dr2("stmID") & "" _
                   & " AND lvID <> 0" _
                   & " AND empID = " & dr2("empID") & "" _
                   & " AND lvType_syscID <> 0 "

                ll_leaves = clsDataStore.Access.GetSingleValue(ls_sql)
                ' Leave entries are halved as in wp_Fill: 4 entries give 2.
                ll_leaves = Math.Round(ll_leaves / 2, 2)

                ll_presentdays += ll_halfdayLeaves
                dr2("Leave") = ll_presentdays - ll_leaves

                dr2("Total Days") = ll_Totaldays


                'Total WWorkingDays
                ll_WorkDays = ll_Totaldays - ll_Holidays

                ll_Totaldays -= ll_presentdays

                ls_sql = "SELECT COUNT(tmDate) FROM Timesheet " _
                    & " WHERE stmID = " & dr2("stmID") & "" _
                    & " AND hllID = 0" _
                    & " AND empID = " & gl_EmpID
                ll_Count = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), 0, clsDataStore.Access.GetSingleValue(ls_sql))
                dr2("Present") = ll_Count - ll_leaves
                ll_WorkDays = ll_WorkDays - dr2("Present")
                dr2("Leave") = ll_WorkDays

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'This Sub is used to check the rights of the Current User while the form is loaded
    Private Sub wp_CheckRightsOnLoad()
        ' Skipped when gl_ProfileID is -1, which leaves the toolbar as designed. Otherwise New
        ' (item 0) and Save (item 2) are disabled whenever the add right is missing and enabled
        ' whenever it is present, regardless of the modify right.
        Try
            If gl_ProfileID <> -1 Then
                'Calling fuction to get the rights for the current user
                gp_CheckModuleRights(eModule.ApproveTimesheet, wb_Add, wb_Modify, wb_Delete)
                If wb_Add = False Then
                    tsApproveTimesheet.Items(0).Enabled = False 'new tool strip button
                    tsApproveTimesheet.Items(2).Enabled = False 'save tool strip button
                Else
                    If wb_Add = True Then
                        tsApproveTimesheet.Items(0).Enabled = True
                        tsApproveTimesheet.Items(2).Enabled = True
                    End If
                End If

                If wb_Modify = False And wb_Add = False Then
                    tsApproveTimesheet.Items(0).Enabled = False 'new tool strip button
                    tsApproveTimesheet.Items(2).Enabled = False 'save tool strip button
                Else
                    If wb_Modify = True And wb_Add = True Then
                        tsApproveTimesheet.Items(0).Enabled = True
                        tsApproveTimesheet.Items(2).Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'This Sub is used to check the rights of the Current User while the Row is clicked in the Grid
    Private Sub wp_CheckRightsOnGridClick()
        Try
            ' Sets Save from the modify right alone, which can reverse the load-time result: a
            ' user with modify but no add right gets Save back after clicking a row.
            If gl_ProfileID <> -1 Then
                If wb_Modify = True Then
                    tsApproveTimesheet.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    tsApproveTimesheet.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'This Sub is used to fill up a variable with Rowcount in datagrid
    Private Sub wp_RowCount()
        Try
            ' Reads the grid rather than odt_Approve, so it must run after the grid is bound and
            ' refilled.
            wl_RowCount = grdApp.RowCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
