' Lets the signed-in employee (gl_EmpID) submit a date range of expenses. Saving creates or
' updates a SubmitExpense row and links every Expense row of that employee dated in the range,
' with both set to status 4, in one transaction. btnSave runs wf_Isvalid first, then calls wp_Add
' when wl_SEID is 0 or wp_Edit otherwise, and then clears the form and reloads the grid. A grid
' click sets wl_SEID and wl_Status through wp_Retrieve, which decides both the save path and
' whether toolbar item 2 stays enabled. The rights flags from wp_CheckRightsOnLoad also drive that
' item.
Imports TimeTracker.clsDataStore
Public Class frmSubmitExpense
    Implements IMaster

#Region "Members"
    ''' <summary>
    ''' wb_Add, wb_Modify and wb_Delete are filled by gp_CheckModuleRights in wp_CheckRightsOnLoad.
    ''' wp_CheckRightsOnGridClick reads wb_Modify later, so it relies on a load-time check having
    ''' already run.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Id of the submission being edited. A value of 0 makes btnSave add a new row. wp_Add replaces
    ''' it with the new id, or puts it back to 0 on failure. At load, a positive value limits the
    ''' grid to that one submission.
    ''' </summary>
    Private wl_SEID As Long
    ''' <summary>
    ''' Status id of the submission selected in the grid. It is 0 when nothing is selected or the
    ''' stored status is null.
    ''' </summary>
    Private wl_Status As Long
    ''' <summary>
    ''' Holds the retrieved status reason with single quotes doubled, because wp_Edit splices it
    ''' directly into a quoted SQL literal. For example, don't is stored here as don''t.
    ''' </summary>
    Private ws_LastRejectReason As String
    ''' <summary>
    ''' Set by wp_Retrieve. wp_Edit declares a local of the same name, and that local, not this
    ''' field, is what it writes.
    ''' </summary>
    Private ws_StatusReason As String
    Private wl_ModID As Long
    Public Property LoadSubExp() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property
    ''' <summary>
    ''' When set before the form loads, the Load handler shows only this submission in the grid
    ''' instead of all of the employee's submissions.
    ''' </summary>
    Public Property SubExpID() As Long
        Get
            Return wl_SEID
        End Get
        Set(ByVal value As Long)
            wl_SEID = value
        End Set
    End Property

#End Region


#Region "Interface"
    ''' <summary>
    ''' Returns False if the chosen range overlaps another submission of this employee, or if From
    ''' is later than To. On each failure it shows a message or sets an error icon.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim ws_FromDate As String
        Dim ws_ToDate As String
        Dim ws_Query As String
        Dim wdt_Date As DataTable = New Data.DataTable
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ws_DateFrom As String
        Dim ws_DateTo As String
        Try
            wf_Isvalid = True
            ' Status 5 skips every check, including the date-order test, and the result stays
            ' True. wl_Status is set by wp_Retrieve and reset by wp_Clear, so it is 5 only while a
            ' rejected submission is selected.
            If wl_Status <> 5 Then
                ws_DateFrom = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
                ws_DateTo = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
                ws_Query = "SELECT seID,seFromDate,seToDate FROM SubmitExpense "
                lo_ConditionBuilder.BaseQuery = ws_Query
                ' Together with the next condition, this finds any stored range that touches the
                ' new one: stored end on or after the new start, and stored start on or before the
                ' new end. For example, a stored range of 1 to 10 March and a new range of 8 to 15
                ' March match, because 10 >= 8 and 1 <= 15.
                lo_ConditionBuilder.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True) 'Datefield,Comparision Operator,Datatype,value to be added
                lo_ConditionBuilder.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LessThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
                ' The overlap check only looks at the current employee's own submissions.
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                ws_Query = lo_ConditionBuilder.GetQuery
                Access.FillStatement(ws_Query, wdt_Date)
                ' Any matching row blocks the save, but the message only quotes the dates of the
                ' first row returned.
                If wdt_Date.Rows.Count > 0 Then
                    If wdt_Date.Rows(0).IsNull("seFromDate") Then
                        ws_FromDate = ""
                    Else
                        ' The date value is converted to a string implicitly, so the text in the
                        ' message follows the current culture's date format.
                        ws_FromDate = wdt_Date.Rows(0)("seFromDate")
                    End If
                    If wdt_Date.Rows(0).IsNull("seToDate") Then
                        ws_ToDate = ""
                    Else
                        ws_ToDate = wdt_Date.Rows(0)("seToDate")
                    End If
                    MsgBox("Expense already submitted from " & ws_FromDate & " To " & ws_ToDate, MsgBoxStyle.Critical, "TimeTracker")
                    wf_Isvalid = False
                End If
                ' Only the date part is compared, as in the overlap query.
                If dtpFromDate.Value.Date > dtpToDate.Value.Date Then
                    wf_Isvalid = False
                    epSubExpense.SetError(dtpFromDate, "From date cannot be greater than To date")
                    dtpToDate.Focus()
                Else
                    epSubExpense.SetError(dtpFromDate, "")
                End If
            End If
            If wf_Isvalid Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' First reads the employee's expenses dated in the chosen range, outside the transaction. It
    ''' then inserts the header row with status 4 and the gdt_SQLDate status date, and links each
    ''' expense, all in one transaction. A failure rolls everything back and rethrows to
    ''' btnSave_Click.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ws_TStartdate As String
        Dim ws_FromDate As String
        Dim ws_ToDate As String
        Dim ws_Query As String
        Dim wdt_Expenses As DataTable = New Data.DataTable
        Dim dtt_Expense As DataRow
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ao_Trans As New Access.Transaction
        Try
            ' Each date is formatted as yyyy-MM-dd and wrapped in quotes, so it can be joined into
            ' the SQL text as a literal.
            ws_TStartdate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ws_FromDate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ws_ToDate = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
            ws_Query = "SELECT expID,expDate FROM Expense "
            lo_ConditionBuilder.BaseQuery = ws_Query
            ' Both picker dates go to the Between condition, so the expenses read here are the
            ' ones later linked to the new submission.
            lo_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ws_Query = lo_ConditionBuilder.GetQuery
            clsDataStore.Access.FillStatement(ws_Query, wdt_Expenses)

            ao_Trans.BeginTransaction()

            ws_Query = "INSERT INTO SubmitExpense(seDate,empID,seFromDate, seToDate,seStatus_syscID,seStatusDate) VALUES(" & ws_TStartdate & "," & gl_EmpID & "," & ws_FromDate & "," & ws_ToDate & "," & 4 & ",'" & Format(gdt_SQLDate, "yyyy-MM-dd") & "')"
            ' The value returned by InsertStatement becomes wl_SEID and is written into seID on
            ' each linked expense below.
            wl_SEID = ao_Trans.InsertStatement(ws_Query)
            ' Each update matches on expDate and empID, not on expID. If two expenses fall on 5
            ' March, the same update runs twice and each run covers both rows.
            For Each dtt_Expense In wdt_Expenses.Rows
                ' A new builder for each row keeps the previous row's conditions out of this
                ' query.
                lo_ConditionBuilder = New ClsConditionBuilder
                ws_Query = "UPDATE Expense SET seID = " & wl_SEID & ", expStatus_SyscID = " & 4 & ""
                lo_ConditionBuilder.BaseQuery = ws_Query
                lo_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtt_Expense("expDate"), Nothing, True)
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                ws_Query = lo_ConditionBuilder.GetQuery
                ao_Trans.UpdateStatement(ws_Query)
            Next
            ao_Trans.CommitTransaction()
            MsgBox("Record saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ao_Trans.RollbackTransaction()
            ' Resetting the id means a retry after a failed add takes the add path again instead
            ' of editing a row that was never committed.
            wl_SEID = 0
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to new-entry mode: no selected id or status, and all three pickers set to
    ''' today. It re-enables toolbar item 2 and then reapplies the load-time rights, which can
    ''' disable it again.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            wl_SEID = 0
            wl_Status = 0
            dtpSubDate.Value = Today
            dtpFromDate.Value = Today
            dtpToDate.Value = Today
            ' wl_Status was just set to 0, so this line always enables item 2. The
            ' wp_CheckRightsOnLoad call below then has the final say.
            If Not wl_Status = 5 Then tsSubExpense.Items(2).Enabled = True
            dtpFromDate.Focus()
            epSubExpense.SetError(dtpFromDate, "")
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    ''' <summary>
    ''' Rewrites the selected submission's dates, puts its status back to 4, stamps a new status
    ''' date and relinks expenses, all inside one transaction. On failure it rolls back and
    ''' rethrows. wl_SEID is kept, so a retry edits the same row.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ws_TStartdate As String
        Dim ws_FromDate As String
        Dim ws_ToDate As String
        Dim ws_Query As String
        Dim ws_StatusReason As String
        Dim wdt_Expenses As DataTable = New Data.DataTable
        Dim dtt_Expense As DataRow
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ao_Trans As New Access.Transaction
        Try
            ws_TStartdate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ws_FromDate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ws_ToDate = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
            ' This empty value clears seStatusReason in the update below. The previous reason
            ' moves to seLastRejectReason, which uses the quote-escaped copy made by wp_Retrieve.
            ws_StatusReason = ""
            ws_Query = "SELECT expID,expDate FROM Expense "
            lo_ConditionBuilder.BaseQuery = ws_Query
            lo_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ws_Query = lo_ConditionBuilder.GetQuery
            clsDataStore.Access.FillStatement(ws_Query, wdt_Expenses)

            ao_Trans.BeginTransaction()
            ' wl_SEID is taken from the row last retrieved, so this update only touches that one
            ' submission.
            ws_Query = "UPDATE SubmitExpense SET seDate = " & ws_TStartdate & ", SeFromDate = " & ws_FromDate & ", SeToDate = " & ws_ToDate & ", seStatus_syscID = " & 4 & ", seStatusReason = '" & ws_StatusReason & "', seLastRejectReason = '" & ws_LastRejectReason & "', seStatusDate = '" & Format(gdt_SQLDate, "yyyy-MM-dd") & "' WHERE seID = " & wl_SEID
            ao_Trans.UpdateStatement(ws_Query)
            ' The expenses of the old range are let go first, so those the new range leaves out
            ' are no longer linked to this submission; those in the new range are linked below.
            ao_Trans.UpdateStatement("UPDATE Expense SET seID = NULL, expStatus_SyscID = NULL WHERE seID = ?", New Object() {wl_SEID})
            ' The expenses read before the transaction are linked to this submission, one update
            ' per row, each matched by date and employee as in wp_Add.
            For Each dtt_Expense In wdt_Expenses.Rows
                lo_ConditionBuilder = New ClsConditionBuilder
                ws_Query = "UPDATE Expense SET seID = " & wl_SEID & ", expStatus_SyscID = " & 4 & ""
                lo_ConditionBuilder.BaseQuery = ws_Query
                lo_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtt_Expense("expDate"), Nothing, True)
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                ws_Query = lo_ConditionBuilder.GetQuery
                ao_Trans.UpdateStatement(ws_Query)
            Next
            ao_Trans.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ao_Trans.RollbackTransaction()
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Lists all of the current employee's submissions. The LEFT JOIN keeps rows whose status id is
    ''' null or has no sysChild match; they show an empty status name. The column order matches the
    ''' indexes that wp_AddTblStyle styles.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim ws_Query As String
            ws_Query = "SELECT seID,seDate,seFromDate,seToDate,sysChild.syscName  FROM submitExpense LEFT JOIN syschild  ON submitExpense.sestatus_syscID = syschild.syscID  WHERE submitExpense.empID = " & gl_EmpID
            grdSubExpense.DataSource = clsDataStore.Access.FillStatement(ws_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the submission identified by wl_SEID into the three pickers and the status fields. A
    ''' null date falls back to today and a null status to 0. If no row is found, nothing is
    ''' changed.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ws_Query As String
        Dim wdt_SubExp As DataTable = New Data.DataTable
        Try
            ws_Query = "SELECT seID,seDate,seFromDate,seToDate,seStatus_syscID,seStatusReason FROM SubmitExpense WHERE seID = " & wl_SEID
            Access.FillStatement(ws_Query, wdt_SubExp)
            If wdt_SubExp.Rows.Count > 0 Then
                If wdt_SubExp.Rows(0).IsNull("seDate") Then
                    dtpSubDate.Value = Today
                Else
                    dtpSubDate.Value = wdt_SubExp.Rows(0)("seDate")
                End If
                If wdt_SubExp.Rows(0).IsNull("seFromDate") Then
                    dtpFromDate.Value = Today
                Else
                    dtpFromDate.Value = wdt_SubExp.Rows(0)("seFromDate")
                End If
                If wdt_SubExp.Rows(0).IsNull("seToDate") Then
                    dtpToDate.Value = Today
                Else
                    dtpToDate.Value = wdt_SubExp.Rows(0)("seToDate")
                End If
                If wdt_SubExp.Rows(0).IsNull("seStatus_syscID") Then
                    wl_Status = 0
                Else
                    ' The database value is converted implicitly to Long.
                    wl_Status = wdt_SubExp.Rows(0)("seStatus_syscID")
                End If
                If wdt_SubExp.Rows(0).IsNull("seStatusReason") Then
                    ws_StatusReason = ""
                    ws_LastRejectReason = ""
                Else
                    ws_StatusReason = wdt_SubExp.Rows(0)("seStatusReason")
                    ' The quotes are doubled here, once, so that wp_Edit can embed the value
                    ' without further escaping.
                    ws_LastRejectReason = ws_StatusReason.Replace("'", "''")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region


#Region "Form Event"

#Region "Form Events"
    Private Sub frmSubmitExpense_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the module-level reference to this form once it has closed.
            objfrmSubmitExpense = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs in this order: rights first, then the grid (one submission when SubExpID was set,
    ''' otherwise all), then the status list. Column styling comes last because it needs the grid's
    ''' columns to exist already.
    ''' </summary>
    Private Sub frmSubmitExpense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_CheckRightsOnLoad()
            If Not wl_SEID <= 0 Then
                wp_FillGrdBySeID()
            Else
                wp_Fill()
            End If
            wp_FillCboStatus()

            wp_AddTblStyle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Toolbar Events"
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            grdSubExpense.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is saved unless validation passes. The wl_SEID chosen by the last grid click or
    ''' clear decides between adding and editing.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                If wl_SEID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' wp_Add and wp_Edit pass a failed save on to the Catch below, so the form is
                ' cleared and the grid reloaded only after a save.
                wp_Clear()
                wp_Fill()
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
#End Region

#Region "Page Events"
    ''' <summary>
    ''' Clears the form, applies the modify right to item 2, and then loads the clicked row.
    ''' Finally, item 2 is disabled unless the loaded status is 5. A status 4 row therefore cannot
    ''' be saved even with the modify right, while a status 5 row stays enabled when wb_Modify is
    ''' True.
    ''' </summary>
    Private Sub grdSubExpense_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSubExpense.CellClick
        Try
            If grdSubExpense.RowCount > 0 Then
                wp_Clear()
                wp_CheckRightsOnGridClick()
                ' The id comes from the hidden seID column of the grid's current row.
                wl_SEID = grdSubExpense.Item("seID", grdSubExpense.CurrentRow.Index).Value
                wp_Retrieve()
                If Not wl_Status = 5 Then tsSubExpense.Items(2).Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The cursor is restored after the Try block because any error is caught inside it, so the
    ''' arrow always comes back.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub


#End Region
#End Region

#Region "My Procedures"
    ''' <summary>
    ''' Indexes 0 to 4 follow the SELECT order seID, seDate, seFromDate, seToDate, syscName. Column
    ''' 0 holds the id, which is hidden but still read by the cell-click handler.
    ''' </summary>
    Private Sub wp_AddTblStyle()
        Try
            With grdSubExpense 'Style
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.False
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "From Date"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "To Date"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Status"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when gl_ProfileID is -1, leaving the toolbar as it is. Otherwise it reads the
    ''' rights for module 5.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not gl_ProfileID = -1 Then
                gp_CheckModuleRights(5, wb_Add, wb_Modify, wb_Delete)
                If wb_Add = False Then
                    tsSubExpense.Items(0).Enabled = False
                    tsSubExpense.Items(2).Enabled = False
                Else
                    If wb_Add = True Then
                        tsSubExpense.Items(0).Enabled = True
                        tsSubExpense.Items(2).Enabled = True
                    End If
                End If
                ' This block only repeats what the first block set. Both disable when wb_Add is
                ' False, and both enable when both flags are True. So items 0 and 2 end up
                ' following wb_Add alone; with wb_Add True and wb_Modify False they stay enabled.
                If wb_Modify = False And wb_Add = False Then
                    tsSubExpense.Items(0).Enabled = False
                    tsSubExpense.Items(2).Enabled = False
                Else
                    If wb_Modify = True And wb_Add = True Then
                        tsSubExpense.Items(0).Enabled = True
                        tsSubExpense.Items(2).Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets item 2 from wb_Modify only, using the flags from the last load-time check. It is
    ''' skipped when gl_ProfileID is -1.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                If wb_Modify = True Then
                    tsSubExpense.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    tsSubExpense.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same column list as wp_Fill, so wp_AddTblStyle's indexes still apply, but filters
    ''' by submission id instead of employee.
    ''' </summary>
    Private Sub wp_FillGrdBySeID()
        Try
            Dim ws_Query As String
            ws_Query = "SELECT seID,seDate,seFromDate,seToDate,sysChild.syscName  FROM submitExpense LEFT JOIN syschild  ON submitExpense.sestatus_syscID = syschild.syscID  WHERE submitExpense.seID = " & wl_SEID
            grdSubExpense.DataSource = clsDataStore.Access.FillStatement(ws_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Each date filter applies only when its picker is checked. From alone matches seFromDate
    ''' exactly, and To alone matches seToDate exactly. With both checked, a submission must lie
    ''' wholly inside the range: searching 1 to 31 March finds 5 to 12 March but not 25 March to 3
    ''' April. With neither checked, there is no date filter.
    ''' </summary>
    Private Sub wp_Search()
        Dim ws_Query As String
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Try
            ws_Query = "SELECT seID,seDate,seFromDate,seToDate,sysChild.syscName  FROM submitExpense LEFT JOIN syschild  ON submitExpense.sestatus_syscID = syschild.syscID  WHERE submitExpense.empID = " & gl_EmpID
            lo_ConditionBuilder.BaseQuery = ws_Query
            If (dtpSFromDate.Checked And dtpSToDate.Checked = False) Then
                lo_ConditionBuilder.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSFromDate.Value.Date, Nothing, True) 'Datefield,Comparision Operator,Datatype,value to be added
            End If
            If (dtpSFromDate.Checked = False And dtpSToDate.Checked) Then
                lo_ConditionBuilder.Add("seToDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True) 'Datefield,Comparision Operator,Datatype,value to be added
            End If
            If (dtpSFromDate.Checked And dtpSToDate.Checked) Then
                lo_ConditionBuilder.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpSFromDate.Value.Date, Nothing, True) 'Datefield,Comparision Operator,Datatype,value to be added
                lo_ConditionBuilder.Add("seToDate", ClsConditionBuilder.ComparisionOperator.LessThanEquals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True)
            End If
            ' The status filter is added only when an item is selected. wp_FillCboStatus leaves
            ' nothing selected, so the first search ignores status.
            If Not IsNothing(cboStatus.SelectedValue) Then
                lo_ConditionBuilder.Add("sestatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)
            End If
            ws_Query = lo_ConditionBuilder.GetQuery
            ' The ordering is appended after GetQuery so that it follows all the conditions.
            ws_Query = ws_Query & " ORDER BY seDate"
            grdSubExpense.DataSource = clsDataStore.Access.FillStatement(ws_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub
    ''' <summary>
    ''' Fills the status list with the sysChild rows whose syspID is 2. The value is syscID and the
    ''' display text is syscName, and no item starts selected.
    ''' </summary>
    Private Sub wp_FillCboStatus()
        Try
            Dim ws_Query As String
            ws_Query = "SELECT syscID,syscName FROM sysChild  WHERE syspID = " & 2
            cboStatus.DataSource = Access.FillStatement(ws_Query)
            cboStatus.ValueMember = "syscID"
            cboStatus.DisplayMember = "syscName"
            If cboStatus.Items.Count > 0 Then
                cboStatus.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
