''' <summary>
''' Shows expense submissions with status 4 whose employee reports to the logged-in manager, lets
''' the manager tick Approve or Reject on each row, and writes those choices back in one
''' transaction. On load the form builds the in-memory table odt_Approve, binds it to the grid, and
''' fills it either with the one submission set through SubExpID or with every matching submission.
''' It then styles the columns by position and caches the row count. Grid clicks keep Approve and
''' Reject mutually exclusive and open a reject-reason dialog that edits the same table. Save
''' validates, writes, then clears and refetches, so decided rows drop out of the list.
''' </summary>
Public Class frmApproveExpense
    Implements IMaster

    ''' <summary>
    ''' Filled by gp_CheckModuleRights in wp_CheckRightsOnLoad; wb_Modify is read again on every
    ''' grid click to enable toolbar item 2.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Modify As Boolean
    Dim wb_Delete As Boolean

    ''' <summary>
    ''' Shared by the grid as its DataSource, by both fill routines, by validation and saving, and
    ''' by the reject dialog, which receives this same table object and writes into its rows.
    ''' </summary>
    Dim odt_Approve As DataTable
    ''' <summary>
    ''' AppStaticID of the row last clicked on a cell's content; it is handed to the reject dialog
    ''' so the dialog can find the row.
    ''' </summary>
    Dim wl_StaticID As Long
    ''' <summary>
    ''' A positive value set through SubExpID before the form loads selects single-submission mode.
    ''' CellClick later overwrites it with the clicked row's seID.
    ''' </summary>
    Dim wl_SEID As Long
    ''' <summary>
    ''' Cached by wp_RowCount and used as the loop bound in chkAppAll_CheckedChanged, so it must be
    ''' refreshed after every refill of the table.
    ''' </summary>
    Dim wl_RowCount As Long
    ''' <summary>
    ''' Taken from the clicked row and passed to the summary dialogs together with the two dates
    ''' below, which are kept as yyyy-MM-dd text.
    ''' </summary>
    Dim wl_EmpID As Long
    Dim ws_FromDate As String
    Dim ws_ToDate As String
    Dim wl_ModID As Long
    ''' <summary>
    ''' Set by wp_Edit when it rolls back. btnSave_Click reads it to keep the grid and its ticks in
    ''' place instead of refreshing.
    ''' </summary>
    Dim wb_EditFailed As Boolean

    ''' <summary>
    ''' Stores and returns wl_ModID.
    ''' </summary>
    Property LoadAppExp() As Long
        Get
            LoadAppExp = wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads to change which query the Load handler runs.
    ''' </summary>
    Public Property SubExpID() As Long
        Set(ByVal Value As Long)
            wl_SEID = Value
        End Set
        Get
            SubExpID = wl_SEID
        End Get
    End Property
    ''' <summary>
    ''' Works out each row's status code the same way wp_Edit does and clears the grid's error
    ''' marker as it goes. On an empty table the loop never runs and the result stays True.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            Dim rowAE As Long
            wf_Isvalid = True
            ' Approve is tested before Reject, so a row with both set would count as 6. Approve
            ' alone gives 6, Reject alone gives 5, and neither gives 4.
            For Each _DataRow As DataRow In odt_Approve.Rows
                If _DataRow.Item("Approve") = True Then
                    rowAE = 6
                ElseIf _DataRow.Item("Reject") = True Then
                    rowAE = 5
                Else
                    rowAE = 4
                End If
                If rowAE = 0 Then
                    wf_Isvalid = False
                    epAppExpense.SetError(grdAppExpense, "Please give the status to the Expense")
                    Exit For
                Else
                    epAppExpense.SetError(grdAppExpense, "")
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
    ''' The checkbox is unticked while rows still exist, so its CheckedChanged handler runs against
    ''' live rows before they are removed. Rights are then reapplied to undo any toolbar change made
    ''' by a grid click.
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
    ''' Writes only the ticked rows. A row with neither box ticked is left as it is, pending.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim AESQL As String
        Dim ls_Date As String
        Dim AErowStatus As Long
        Dim trx As New clsDataStore.Access.Transaction
        Dim ls_SDESQL As String
        Dim ls_SRE As String
        ' Reset before the work starts so a failure on an earlier save cannot block a later
        ' successful one.
        wb_EditFailed = False
        Try
            ls_Date = "'" & Format(Today, "yyyy-MM-dd") & "'"
            ' Every row's updates share one transaction, so if one row fails none of the rows are
            ' written.
            trx.BeginTransaction()
            For Each _DataRow As DataRow In odt_Approve.Rows
                ' Same mapping as wf_Isvalid: Approve gives 6, Reject gives 5, otherwise 4.
                If _DataRow.Item("Approve") = True Then
                    AErowStatus = 6
                ElseIf _DataRow.Item("Reject") = True Then
                    AErowStatus = 5
                Else
                    AErowStatus = 4
                End If
                If AErowStatus = 4 Then Continue For

                ' The reason may come back as DBNull from the query. Single quotes are doubled so
                ' that text such as it's becomes it''s inside the SQL literal.
                If IsDBNull(_DataRow.Item("seStatusReason")) Then
                    ls_SRE = ""
                Else
                    ls_SRE = CType(_DataRow.Item("seStatusReason"), String)
                    ls_SRE = ls_SRE.Replace("'", "''")
                End If
                ' The submission gets the new status, the reason, the approving manager's employee
                ' ID and the date held in ObjectForm.gdt_SQLDate.
                ls_SDESQL = "UPDATE SubmitExpense SET " & _
                "seStatus_syscID = " & AErowStatus & "," & _
                " seStatusReason = '" & ls_SRE & "'," & _
                " seReportingMngr_empID = " & ObjectForm.gl_EmpID & "," & _
                " seStatusDate = '" & Format(ObjectForm.gdt_SQLDate, "yyyy-MM-dd") & "'" & _
                " WHERE seID = " & _DataRow.Item("seID")
                trx.UpdateStatement(ls_SDESQL)

                ' Every Expense line under the same seID gets the same status as its submission.
                AESQL = "UPDATE Expense SET " & _
                "expStatus_syscID = " & AErowStatus & "" & _
                " WHERE seID = " & _DataRow.Item("seID")
                trx.UpdateStatement(AESQL)
            Next
            ' Commits only after every ticked row has been updated.
            trx.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' Rolls back the whole batch, then raises the flag that btnSave_Click checks.
            trx.RollbackTransaction()
            wb_EditFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Groups the rows per submission and sums expTotalAmount over its Expense lines, so a
    ''' submission with lines of 40 and 60 comes back as one row with Total Cost 100. The left join
    ''' keeps submissions that have no lines. HAVING keeps only status 4 for the logged-in
    ''' employee's reports. The query's column names match odt_Approve's columns, and AppStaticID is
    ''' numbered by the table itself.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' To filter the table as the ReportingManagerEMPID = gl_EmpID
            Dim TLApproveExpense As String = "SELECT SubmitExpense.seID,SubmitExpense.seDate,submitExpense.seFromDate, " & _
                                             "submitExpense.seToDate,Employee.empName,  " & _
                                             "SUM(expTotalAmount) AS [Total Cost]," & _
                                             "SubmitExpense.seStatus_syscID,  " & _
                                             "Employee.empID,submitExpense.seStatusReason,  " & _
                                             "submitExpense.seLastRejectReason, " & _
                                             "Employee.empReportingMngr_empID  " & _
                                             "FROM ((SubmitExpense LEFT JOIN Expense ON Expense.seID = SubmitExpense.seID)  " & _
                                             "LEFT JOIN Employee ON SubmitExpense.empID = Employee.empID)  " & _
                                             "LEFT JOIN sysChild ON submitExpense.seStatus_syscID = sysChild.syscID  " & _
                                             "GROUP BY SubmitExpense.seID,SubmitExpense.seDate, " & _
                                             "submitExpense.seFromDate, submitExpense.seToDate,Employee.EmpName, " & _
                                             "SubmitExpense.seStatus_syscID, Employee.empID,submitExpense.seStatusReason, " & _
                                             "submitExpense.seLastRejectReason, Employee.empReportingMngr_empID " & _
                                             "HAVING submitExpense.seStatus_syscID = " & 4 & " " & _
                                              "AND empReportingMngr_empID = " & ObjectForm.gl_EmpID

            clsDataStore.Access.FillStatement(TLApproveExpense, odt_Approve)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Drops the reference in ObjectForm that points at this instance once it is closed.
    ''' </summary>
    Private Sub frmApproveExpense_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjectForm.objfrmApproveExpense = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the table must exist and be bound before a fill, and columns are styled after
    ''' binding because the grid takes its columns from the table. The row count is cached last.
    ''' </summary>
    Private Sub frmApproveExpense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_CheckRightsOnLoad()
            wp_DataTable()
            ' A positive SubExpID limits the list to that submission; otherwise every pending
            ' submission for this manager is loaded.
            If wl_SEID > 0 Then
               wp_FillGrdBySeID()
            Else
               wp_Fill()
            End If
            wp_AddTblStyle()
            wp_RowCount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Throws away any unsaved ticks and reloads the list. ClearSelection leaves no row
    ''' highlighted.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wp_Fill()
            wp_RowCount()
            grdAppExpense.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. After a failed save the ticks stay for another try. After a
    ''' successful one the refetch shows only rows still at status 4, so the decided rows disappear.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If grdAppExpense.Rows.Count > 0 Then
                If wf_Isvalid() = True Then
                    wp_Edit()
                    If wb_EditFailed Then Exit Sub
                    wp_Clear()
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
    ''' Applies the Modify right to toolbar item 2 and captures the clicked row's seID, dates and
    ''' employee for the two summary menu items.
    ''' </summary>
    Private Sub grdAppExpense_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppExpense.CellClick
        Try
            If grdAppExpense.RowCount > 0 Then
                wp_CheckRightsOnGridClick()
                wl_SEID = CType(grdAppExpense.Item("seID", grdAppExpense.CurrentRow.Index).Value, Long)
                ws_FromDate = Format(grdAppExpense.Item("seFromDate", grdAppExpense.CurrentRow.Index).Value, "yyyy-MM-dd")
                ws_ToDate = Format(grdAppExpense.Item("seToDate", grdAppExpense.CurrentRow.Index).Value, "yyyy-MM-dd")
                wl_EmpID = CType(grdAppExpense.Item("empID", grdAppExpense.CurrentRow.Index).Value, Long)
                ' The summary menu items appear only once a row with a positive seID has been
                ' clicked.
                If wl_SEID > 0 Then
                    tsmiSDW.Visible = True
                    tsmiExpDet.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Approve and Reject exclusive on the row just clicked and asks for a reject reason when
    ''' Reject is ticked. Focus is moved to Button1 before the row's values are read.
    ''' </summary>
    Private Sub grdAppExpense_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppExpense.CellContentClick
        Try
            If grdAppExpense.Rows.Count > 0 Then
                Dim rowAppNo As Long
                Dim _Datarow As DataRow
                Dim frmReject As frmExpenseRejectReason
                Button1.Focus()
                wl_StaticID = CType(grdAppExpense.Item("AppStaticID", grdAppExpense.CurrentRow.Index).Value, Long)
                ' AppStaticID is the local key from wp_DataTable. The row's index in the table is
                ' used to read the table; the locks go on the grid's current row, whatever the
                ' grid's sort order.
                _Datarow = odt_Approve.Rows.Find(wl_StaticID)
                rowAppNo = odt_Approve.Rows.IndexOf(_Datarow)
                ' Ticking Approve locks the Reject cell and unticking it frees the cell. For
                ' example, with Approve True and Reject False, Reject becomes read-only and
                ' Approve stays editable.
                If odt_Approve.Rows(rowAppNo)("Approve") = True Then
                    grdAppExpense.CurrentRow.Cells("Reject").ReadOnly = True
                ElseIf odt_Approve.Rows(rowAppNo)("Approve") = False Then
                    grdAppExpense.CurrentRow.Cells("Reject").ReadOnly = False
                End If
                If odt_Approve.Rows(rowAppNo)("Reject") = True Then
                    grdAppExpense.CurrentRow.Cells("Approve").ReadOnly = True
                ElseIf odt_Approve.Rows(rowAppNo)("Reject") = False Then
                    grdAppExpense.CurrentRow.Cells("Approve").ReadOnly = False
                End If
                ' The dialog opens only when the click was in the Reject column and the row's
                ' Reject is now True. It gets the table and the row key so it can write the reason
                ' into that row.
                If odt_Approve.Rows(rowAppNo)("Reject") = True And grdAppExpense.Columns(grdAppExpense.CurrentCell.ColumnIndex).HeaderText = "Reject" Then
                    frmReject = New frmExpenseRejectReason
                    frmReject.StaticID = wl_StaticID
                    frmReject.SubmitExpense = odt_Approve
                    frmReject.ShowDialog()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the summary form in mode 4 for the clicked row's employee and date range.
    ''' </summary>
    Private Sub tsmiSDW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSDW.Click
        Try
            Dim frmsummary As New frmSummary
            frmsummary.MeText = "Date Wise Summary"
            frmsummary.LoadSummary = 4
            frmsummary.stmFromDate = ws_FromDate
            frmsummary.stmToDate = ws_ToDate
            frmsummary.EmpID = wl_EmpID
            frmsummary.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the date-wise summary but in mode 5.
    ''' </summary>
    Private Sub tsmiExpDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExpDet.Click
        Try
            Dim frmsummary As New frmSummary
            frmsummary.MeText = "Expense Detail"
            frmsummary.LoadSummary = 5
            frmsummary.stmFromDate = ws_FromDate
            frmsummary.stmToDate = ws_ToDate
            frmsummary.EmpID = wl_EmpID
            frmsummary.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' If any row is already rejected, the handler returns without touching any row, so a bulk
    ''' approve never overrides a rejection, though the checkbox itself keeps its new state.
    ''' Otherwise it sets the grid cell and the table row for each index from 0 to wl_RowCount - 1.
    ''' </summary>
    Private Sub chkAppAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppAll.CheckedChanged
        Try
            If grdAppExpense.RowCount > 0 Then
                Dim ii, jj As Long
                For Each _DataRow As DataRow In odt_Approve.Rows
                    If _DataRow.Item("Reject") = True Then
                        Exit Sub
                    End If
                Next
                If chkAppAll.CheckState = CheckState.Checked Then
                    For ii = 0 To wl_RowCount - 1
                        grdAppExpense.Rows(ii).Cells("Approve").Value = "TRUE"
                        ' The text TRUE or FALSE is converted to a Boolean by the typed column.
                        odt_Approve.Rows(ii).Item("Approve") = "TRUE"
                        grdAppExpense.Rows(ii).Cells("Reject").ReadOnly = True
                    Next
                Else
                    For jj = 0 To wl_RowCount - 1
                        grdAppExpense.Rows(jj).Cells("Approve").Value = "FALSE"
                        odt_Approve.Rows(jj).Item("Approve") = "FALSE"
                        grdAppExpense.Rows(jj).Cells("Reject").ReadOnly = False
                    Next

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order of the Columns.Add calls sets the grid column positions that wp_AddTblStyle uses:
    ''' 0 AppStaticID, 1 seID, 2 to 4 the three dates, 5 empName, 6 Total Cost, 7 seStatus_syscID, 8
    ''' empID, 9 Approve, 10 Reject, 11 reason, 12 last reject reason and 13 empReportingMngr_empID.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Approve = New DataTable

            odt_Approve.Columns.Add.ColumnName = "AppStaticID"
            odt_Approve.Columns("AppStaticID").DataType = GetType(System.Int64)
            ' The primary key is what lets CellContentClick call Rows.Find with an AppStaticID.
            odt_Approve.PrimaryKey = New DataColumn() {odt_Approve.Columns("AppStaticID")}
            ' Rows added by a fill are numbered 1, 2, 3 and so on, giving each row a key that does
            ' not depend on the grid's order.
            odt_Approve.Columns("AppStaticID").AutoIncrement = True
            odt_Approve.Columns("AppStaticID").AutoIncrementSeed = 1

            odt_Approve.Columns.Add.ColumnName = "seID"
            odt_Approve.Columns("seID").DataType = GetType(System.Int64)
            odt_Approve.Columns("seID").DefaultValue = 0

            odt_Approve.Columns.Add.ColumnName = "seDate"
            odt_Approve.Columns("seDate").DataType = GetType(System.DateTime)

            odt_Approve.Columns.Add.ColumnName = "seFromDate"
            odt_Approve.Columns("seFromDate").DataType = GetType(System.DateTime)

            odt_Approve.Columns.Add.ColumnName = "seToDate"
            odt_Approve.Columns("seToDate").DataType = GetType(System.DateTime)

            odt_Approve.Columns.Add.ColumnName = "empName"
            odt_Approve.Columns("empName").DataType = GetType(System.String)
            odt_Approve.Columns("empName").DefaultValue = ""

            odt_Approve.Columns.Add.ColumnName = "Total Cost"
            odt_Approve.Columns("Total Cost").DataType = GetType(System.Double)
            odt_Approve.Columns("Total Cost").DefaultValue = 0

            odt_Approve.Columns.Add.ColumnName = "seStatus_syscID"
            odt_Approve.Columns("seStatus_syscID").DataType = GetType(System.Int64)
            odt_Approve.Columns("seStatus_syscID").DefaultValue = 0

            odt_Approve.Columns.Add.ColumnName = "empID"
            odt_Approve.Columns("empID").DataType = GetType(System.Int64)
            odt_Approve.Columns("empID").DefaultValue = 0

            odt_Approve.Columns.Add.ColumnName = "Approve"
            odt_Approve.Columns("Approve").DataType = GetType(System.Boolean)
            odt_Approve.Columns("Approve").DefaultValue = False

            odt_Approve.Columns.Add.ColumnName = "Reject"
            odt_Approve.Columns("Reject").DataType = GetType(System.Boolean)
            odt_Approve.Columns("Reject").DefaultValue = False

            ' Spelled with a lowercase s, but DataTable column lookup ignores case when there is
            ' no exact match, so seStatusReason in wp_Edit and in the queries reaches this column.
            odt_Approve.Columns.Add.ColumnName = "sestatusReason"
            odt_Approve.Columns("sestatusReason").DataType = GetType(System.String)
            odt_Approve.Columns("sestatusReason").DefaultValue = ""

            odt_Approve.Columns.Add.ColumnName = "seLastRejectReason"
            odt_Approve.Columns("seLastRejectReason").DataType = GetType(System.String)
            odt_Approve.Columns("seLastRejectReason").DefaultValue = ""
            ' The query's last column, hidden as column 13, is in the grid even when no row comes.
            odt_Approve.Columns.Add.ColumnName = "empReportingMngr_empID"

            ' Bound only after the schema is complete, so the grid creates a column for each of
            ' the 14 table columns.
            wp_FillGrdApp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGrdApp()
        Try
            grdAppExpense.DataSource = odt_Approve
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so reordering wp_DataTable shifts these settings.
    ''' Positions 0, 1, 7, 8 and 13 are hidden, and only Approve (9) and Reject (10) are editable.
    ''' </summary>
    Private Sub wp_AddTblStyle()
        Try
            With grdAppExpense
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 95
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "From Date"
                .Columns(3).Width = 95
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "To Date"
                .Columns(4).Width = 95
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Employee Name"
                .Columns(5).Width = 110
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Total Amount"
                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False
                .Columns(8).Visible = False

                .Columns(9).HeaderText = "Approve"
                .Columns(9).Width = 100
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = False
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(10).HeaderText = "Reject"
                .Columns(10).Width = 100
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = False
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(11).HeaderText = "Status Reason"
                .Columns(11).Width = 110
                .Columns(11).Resizable = DataGridViewTriState.True
                .Columns(11).ReadOnly = True
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(12).HeaderText = "Last Reject Reason"
                .Columns(12).Width = 150
                .Columns(12).Resizable = DataGridViewTriState.True
                .Columns(12).ReadOnly = True
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(13).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same query as wp_Fill without the reporting-manager column and filter. With SubExpID 25 it
    ''' returns that submission only while its status is still 4, and otherwise returns no rows. The
    ''' empReportingMngr_empID column is left empty.
    ''' </summary>
    Private Sub wp_FillGrdBySeID()
        Try
            Dim AppQuery As String = "SELECT SubmitExpense.seID,SubmitExpense.seDate," & _
                                     "submitExpense.seFromDate, submitExpense.seToDate," & _
                                     "Employee.empName, SUM(expTotalAmount) AS [Total Cost]," & _
                                     "SubmitExpense.seStatus_syscID," & _
                                     " Employee.empID,submitExpense.seStatusReason," & _
                                     " submitExpense.seLastRejectReason " & _
                                     "FROM ((SubmitExpense LEFT JOIN Expense ON Expense.seID = SubmitExpense.seID)" & _
                                     " LEFT JOIN Employee ON SubmitExpense.empID = Employee.empID)" & _
                                     " LEFT JOIN sysChild ON submitExpense.seStatus_syscID = sysChild.syscID" & _
                                     " GROUP BY SubmitExpense.seID,SubmitExpense.seDate," & _
                                     " submitExpense.seFromDate,submitExpense.seToDate,Employee.EmpName," & _
                                     " SubmitExpense.seStatus_syscID,Employee.empID,submitExpense.seStatusReason," & _
                                     " submitExpense.seLastRejectReason " & _
                                     " HAVING submitExpense.seStatus_syscID = " & 4 & _
                                     " AND " & _
                                     " SubmitExpense.seID = " & wl_SEID

            clsDataStore.Access.FillStatement(AppQuery, odt_Approve)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skipped when gl_ProfileID is -1, which leaves the toolbar as designed. Tracing both blocks:
    ''' Add False disables items 0 and 2; Add True with Modify True enables them; Add True with
    ''' Modify False keeps the first block's enable. The result follows wb_Add alone.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                gp_CheckModuleRights(8, wb_Add, wb_Modify, wb_Delete)

                If wb_Add = False Then
                    tsApproveExpense.Items(0).Enabled = False
                    tsApproveExpense.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsApproveExpense.Items(0).Enabled = True
                    tsApproveExpense.Items(2).Enabled = True
                End If

                If wb_Modify = False And wb_Add = False Then
                    tsApproveExpense.Items(0).Enabled = False
                    tsApproveExpense.Items(2).Enabled = False
                ElseIf (wb_Modify = True And wb_Add = True) Then
                    tsApproveExpense.Items(0).Enabled = True
                    tsApproveExpense.Items(2).Enabled = True
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Only toolbar item 2 is changed here, and it follows wb_Modify.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If wb_Modify = True Then
                    tsApproveExpense.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    tsApproveExpense.Items(2).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the grid's row count, which chkAppAll_CheckedChanged uses as its loop bound. Callers
    ''' run this after every load or refill.
    ''' </summary>
    Private Sub wp_RowCount()
        Try
            wl_RowCount = grdAppExpense.RowCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
