''' <summary>
''' A Windows form that lists forgot-timesheet requests still at status 4 for employees whose
''' reporting manager is gl_EmpID, and lets that manager tick Approve or Reject on each row before
''' saving. Load builds the in-memory table odt_Approve and binds it to the grid. It then applies
''' toolbar rights, fills and styles the grid, and records the row count. Save runs wf_Isvalid, then
''' wp_Edit issues one UPDATE per row, then wp_Clear and wp_Fill reload the pending list. The grid,
''' the select-all box and the reject dialog all work on the same odt_Approve rows, which are what
''' wp_Edit finally reads.
''' </summary>
Public Class frmApproveForgotTimesheet

    Implements IMaster

    'Variable
    Dim wl_StaticID, wl_RowCount As Long
    ''' <summary>
    ''' Built once in wp_DataTable and bound to the grid; later refreshes clear and refill its rows
    ''' rather than replace it, so the grid binding and column styles stay in place.
    ''' </summary>
    Dim odt_Approve As DataTable
    ''' <summary>
    ''' Filled by gp_CheckModuleRights in wp_CheckRightsOnLoad and read again by
    ''' wp_CheckRightsOnGridClick.
    ''' </summary>
    Dim wb_Add, wb_Modify, wb_Delete As Boolean

#Region "IMaster"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            ' Each row maps to status 6 (approve), 5 (reject) or 4 (still pending). Approve is
            ' tested first, so a row with both boxes ticked would count as approved.
            For Each dtrow As DataRow In odt_Approve.Rows
                Dim SendTo As Long
                If dtrow.Item("Approve") = True Then
                    SendTo = 6  'Approve
                ElseIf dtrow.Item("Reject") = True Then
                    SendTo = 5  'Reject
                Else
                    SendTo = 4 'Send for Approval
                End If

                If SendTo = 0 Then
                    wf_Isvalid = False
                    epFrgtTms.SetError(grdAppFrgtTms, "Please give the status to the Timesheet")
                    Exit For
                End If
                ' A single rejected row whose reason is null or empty is enough to make the whole
                ' save invalid; the error is shown against the grid as a whole, not against that
                ' row.
                If dtrow("Reject") = True Then
                    If IsDBNull(dtrow("ftrStatusReason")) OrElse dtrow("ftrStatusReason") = "" Then
                        wf_Isvalid = False
                        epFrgtTms.SetError(grdAppFrgtTms, "Please give the reject reason to the timesheet")
                    Else
                        epFrgtTms.SetError(grdAppFrgtTms, "")
                    End If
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
    ''' Resets the form to an empty, undecided state while keeping the table's columns and its
    ''' binding to the grid, so wp_Fill can load into it again.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Unticking here runs chkAppAll_CheckedChanged while the old rows still exist, so
            ' their Approve values are cleared before the rows themselves are removed.
            chkAppAll.CheckState = CheckState.Unchecked
            odt_Approve.Clear()
            epFrgtTms.SetError(grdAppFrgtTms, "")
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    ''' <summary>
    ''' Every row is written back, not only changed ones. An unticked row is rewritten as status 4,
    ''' with gl_EmpID as manager, its current reason and today's date.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim SendTo As Long
            Dim sSQL, sToday, sRejectReason As String
            sToday = "'" & Format(Today, "yyyy-MM-dd") & "'"

            For Each dtrow As DataRow In odt_Approve.Rows
                If dtrow.Item("Approve") = True Then
                    SendTo = 6  'Approve
                ElseIf dtrow.Item("Reject") = True Then
                    SendTo = 5  'Reject
                Else
                    SendTo = 4 'Send for Approval
                End If

                ' A null reason is stored as an empty string. Single quotes are doubled so the
                ' text stays inside the SQL literal: a reason such as can't becomes can''t.
                If IsDBNull(dtrow("ftrStatusReason")) Then
                    sRejectReason = ""
                Else
                    sRejectReason = CType(dtrow("ftrStatusReason"), String)
                    sRejectReason = sRejectReason.Replace("'", "''")
                End If


                ' The row is located by ftrID, the database key; ftrStaticID is local to this form
                ' and is never sent to the database.
                sSQL = "UPDATE ForgotTimesheetRequest SET " & _
                        " ftrReportingMngr_empID = " & gl_EmpID & "," & _
                        " ftrStatus_syscID = " & SendTo & "," & _
                        " ftrStatusReason = '" & sRejectReason & "'," & _
                        " ftrStatusDate = '" & Format(Today, "yyyy-MM-dd") & "'" & _
                        " WHERE ftrID = " & dtrow.Item("ftrID")

                ' Each row is a separate UPDATE. If one fails, the Catch shows the error, rows
                ' already written stay saved, and the "Record Saved!" message is skipped.
                clsDataStore.Access.UpdateStatement(sSQL)
            Next
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim sSQL As String

            ' Only status 4 requests are selected, restricted to employees whose
            ' empReportingMngr_empID is gl_EmpID. The LEFT JOIN supplies the employee name.
            ' Approve and Reject are not selected, so those columns are left to the False defaults
            ' set in wp_DataTable.
            sSQL = "SELECT ftrID,ForgotTimesheetRequest.empID,ftrDate,ftrTimesheetDate, " & _
                        "Employee.empName,ftrReason,ftrStatus_syscID,ftrStatusReason " & _
                        " FROM ForgotTimesheetRequest " & _
                        " LEFT JOIN Employee ON ForgotTimesheetRequest.empID = Employee.empID " & _
                        " WHERE ftrStatus_syscID = " & 4 & " AND " & _
                        " empReportingMngr_empID = " & gl_EmpID


            clsDataStore.Access.FillStatement(sSQL, odt_Approve)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

    Private Sub frmApproveForgotTimesheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the shared reference to this form once it has closed, so that reference no
            ' longer points at a closed instance.
            objfrmApproveForgotTimesheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmApproveForgotTimesheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The order matters here. wp_DataTable must run first because it creates odt_Approve
            ' and binds it to the grid. wp_AddTblStyles addresses the bound columns by position,
            ' so it runs after binding. wp_RowCount runs last so wl_RowCount counts the filled
            ' rows.
            wp_DataTable()
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTblStyles()
            wp_RowCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try

            ' Acts as a refresh: any unsaved ticks and reasons are discarded, and the pending list
            ' is reloaded from the database.
            wp_Clear()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Nothing is saved when the grid is empty or validation fails. After a save the reload
            ' drops rows now at status 5 or 6, while unticked rows, rewritten as 4, reappear.
            If grdAppFrgtTms.Rows.Count > 0 Then
                If wf_Isvalid() = True Then
                    wp_Edit()
                    wp_Clear()
                    wp_Fill()
                End If
            End If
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

    Private Sub chkAppAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppAll.CheckedChanged
        Try
            ' The row count is refreshed first because the loops below use wl_RowCount. They
            ' assume grid row i and table row i are the same record.
            If grdAppFrgtTms.RowCount > 0 Then
                wp_RowCount()

                ' If any row is already ticked Reject, select-all changes nothing, so a rejection
                ' and its reason are never overwritten.
                For Each dtrow As DataRow In odt_Approve.Rows
                    If dtrow.Item("Reject") = True Then
                        Exit Sub
                    End If
                Next

                ' Checking approves every row, locks its Reject cell and blanks its reason.
                ' Unchecking clears every Approve and unlocks Reject, but reasons blanked earlier
                ' are not restored.
                If chkAppAll.CheckState = CheckState.Checked Then
                    For count As Long = 0 To wl_RowCount - 1 Step 1
                        grdAppFrgtTms.Rows(count).Cells("Approve").Value = "TRUE"
                        odt_Approve.Rows(count).Item("Approve") = "TRUE"
                        grdAppFrgtTms.Rows(count).Cells("Reject").ReadOnly = True
                        odt_Approve.Rows(count).Item("ftrStatusReason") = ""
                    Next
                Else
                    For count As Long = 0 To wl_RowCount - 1 Step 1
                        grdAppFrgtTms.Rows(count).Cells("Approve").Value = "FALSE"
                        odt_Approve.Rows(count).Item("Approve") = "FALSE"
                        grdAppFrgtTms.Rows(count).Cells("Reject").ReadOnly = False
                    Next
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub grdAppFrgtTms_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppFrgtTms.CellClick
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub grdAppFrgtTms_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAppFrgtTms.CellContentClick
        Try
            If (grdAppFrgtTms.Rows.Count > 0) Then

                ' Moving focus off the grid ends the current cell edit, so the clicked checkbox
                ' value reaches odt_Approve before it is read below.
                Call wp_CheckRightsOnGridClick()
                Call Button1.Focus()
                ' The grid row is mapped to its table row through the ftrStaticID primary key. Its
                ' table index is then reused as the grid row index.
                wl_StaticID = CLng(Me.grdAppFrgtTms.Item("ftrStaticID", Me.grdAppFrgtTms.CurrentRow.Index).Value)
                Dim dr As DataRow = odt_Approve.Rows.Find(wl_StaticID)
                Dim Index As Long = odt_Approve.Rows.IndexOf(dr)


                ' Keeps Approve and Reject mutually exclusive on a row: ticking either one makes
                ' the other cell read-only, and unticking it makes the other editable again.
                If odt_Approve.Rows(Index)("Approve") = True Then
                    grdAppFrgtTms.Rows(Index).Cells("Reject").ReadOnly = True
                ElseIf odt_Approve.Rows(Index)("Approve") = False Then
                    grdAppFrgtTms.Rows(Index).Cells("Reject").ReadOnly = False
                End If

                If odt_Approve.Rows(Index)("Reject") = True Then
                    grdAppFrgtTms.Rows(Index).Cells("Approve").ReadOnly = True
                ElseIf odt_Approve.Rows(Index)("Reject") = False Then
                    grdAppFrgtTms.Rows(Index).Cells("Approve").ReadOnly = False
                End If


                ' The reject dialog opens modally only when the click was in the Reject column and
                ' that box is now ticked. It receives the row key and the same table the grid
                ' shows.
                If odt_Approve.Rows(Index)("Reject") = True And grdAppFrgtTms.Columns(grdAppFrgtTms.CurrentCell.ColumnIndex).HeaderText = "Reject" Then
                    Dim objFrmRj As frmRejectForgotTimesheet = New frmRejectForgotTimesheet
                    objFrmRj.StaticID = wl_StaticID
                    objFrmRj.ForgotTimesheet = odt_Approve
                    objFrmRj.ShowDialog()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Standard"

    ''' <summary>
    ''' The column order is relied on by wp_AddTblStyles, which styles columns by index from 0
    ''' (ftrStaticID) to 10 (ftrStatusReason).
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Approve = New DataTable

            odt_Approve.Columns.Add().ColumnName = "ftrStaticID"
            odt_Approve.Columns("ftrStaticID").DataType = GetType(Long)
            ' ftrStaticID is an auto-increment primary key seeded at 1. It gives every loaded row
            ' a local key for Rows.Find that does not depend on ftrID.
            odt_Approve.PrimaryKey = New DataColumn() {odt_Approve.Columns("ftrStaticID")}
            odt_Approve.Columns("ftrStaticID").AutoIncrement = True
            odt_Approve.Columns("ftrStaticID").AutoIncrementSeed = 1

            odt_Approve.Columns.Add().ColumnName = "ftrID"
            odt_Approve.Columns("ftrID").DataType = GetType(Long)
            odt_Approve.Columns("ftrID").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "ftrDate"
            odt_Approve.Columns("ftrDate").DataType = GetType(Date)

            odt_Approve.Columns.Add().ColumnName = "ftrTimesheetDate"
            odt_Approve.Columns("ftrTimesheetDate").DataType = GetType(Date)

            odt_Approve.Columns.Add().ColumnName = "empID"
            odt_Approve.Columns("empID").DataType = GetType(Long)
            odt_Approve.Columns("empID").DefaultValue = 0

            odt_Approve.Columns.Add().ColumnName = "empName"
            odt_Approve.Columns("empName").DataType = GetType(String)
            odt_Approve.Columns("empName").DefaultValue = ""

            odt_Approve.Columns.Add().ColumnName = "ftrReason"
            odt_Approve.Columns("ftrReason").DataType = GetType(String)
            odt_Approve.Columns("ftrReason").DefaultValue = ""

            odt_Approve.Columns.Add().ColumnName = "ftrStatus_syscID"
            odt_Approve.Columns("ftrStatus_syscID").DataType = GetType(Long)
            odt_Approve.Columns("ftrStatus_syscID").DefaultValue = 0

            ' The False defaults mean a freshly loaded row starts undecided, which wp_Edit saves
            ' as status 4.
            odt_Approve.Columns.Add().ColumnName = "Approve"
            odt_Approve.Columns("Approve").DataType = GetType(Boolean)
            odt_Approve.Columns("Approve").DefaultValue = False

            odt_Approve.Columns.Add().ColumnName = "Reject"
            odt_Approve.Columns("Reject").DataType = GetType(Boolean)
            odt_Approve.Columns("Reject").DefaultValue = False

            odt_Approve.Columns.Add().ColumnName = "ftrStatusReason"
            odt_Approve.Columns("ftrStatusReason").DataType = GetType(String)
            odt_Approve.Columns("ftrStatusReason").DefaultValue = ""

            wp_FillGrdApp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGrdApp()
        Try
            grdAppFrgtTms.DataSource = odt_Approve
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The indices follow wp_DataTable: columns 0 ftrStaticID, 1 ftrID, 4 empID and 7
    ''' ftrStatus_syscID are hidden. Only 8 (Approve) and 9 (Reject) are editable.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            With Me.grdAppFrgtTms
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False

                .Columns.Item(2).HeaderText = "Request Date"
                .Columns.Item(2).Width = 100
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Date"
                .Columns.Item(3).Width = 100
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).Visible = False

                .Columns.Item(5).HeaderText = "Name"
                .Columns.Item(5).Width = 100
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(6).HeaderText = "Reason"
                .Columns.Item(6).Width = 250
                .Columns.Item(6).Resizable = DataGridViewTriState.True
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(7).Visible = False

                .Columns.Item(8).HeaderText = "Approve"
                .Columns.Item(8).Width = 100
                .Columns.Item(8).Resizable = DataGridViewTriState.True
                .Columns.Item(8).ReadOnly = False
                .Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Item(9).HeaderText = "Reject"
                .Columns.Item(9).Width = 100
                .Columns.Item(9).Resizable = DataGridViewTriState.True
                .Columns.Item(9).ReadOnly = False
                .Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Item(10).HeaderText = "Status Reason"
                .Columns.Item(10).Width = 149
                .Columns.Item(10).Resizable = DataGridViewTriState.True
                .Columns.Item(10).ReadOnly = True
                .Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_RowCount()
        Try
            wl_RowCount = Me.grdAppFrgtTms.RowCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile of -1 skips the rights check and leaves the toolbar as it is; otherwise
            ' module 46 rights set items 0 and 2. Tracing both blocks, the result follows wb_Add
            ' alone: Add False disables both items whatever Modify is, and Add True with Modify
            ' False leaves them enabled from the first block.
            If gl_ProfileID <> -1 Then
                Call gp_CheckModuleRights(46, wb_Add, wb_Modify, wb_Delete)
                If wb_Add = False Then
                    Me.tsAppFrgtTimesheet.Items.Item(0).Enabled = False
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = False
                ElseIf wb_Add = True Then
                    Me.tsAppFrgtTimesheet.Items.Item(0).Enabled = True
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = True
                End If
                If wb_Modify = False And wb_Add = False Then
                    Me.tsAppFrgtTimesheet.Items.Item(0).Enabled = False
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = False
                ElseIf wb_Modify = True And wb_Add = True Then
                    Me.tsAppFrgtTimesheet.Items.Item(0).Enabled = True
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            ' On each grid click, item 2 is re-set from wb_Modify alone, which can change what
            ' wp_CheckRightsOnLoad set from wb_Add: with Add True and Modify False, item 2 goes
            ' from enabled to disabled.
            If gl_ProfileID <> -1 Then
                If wb_Modify = True Then
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = True
                ElseIf wb_Modify = False Then
                    Me.tsAppFrgtTimesheet.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
