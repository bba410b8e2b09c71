'frmHoliday: holiday lists (Holiday) with their dates (HolidayList) and the employees who follow
'them (Employee.hlID), Organization > Master > Holiday
Public Class frmHoliday

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' Zero means no row is selected, so Save inserts; otherwise the hlID of the clicked row.
    ''' </summary>
    Private wl_HolidayID As Long
    ''' <summary>
    ''' Filled by gp_CheckModuleRights. wb_Add drives Save for a cleared form; wb_Modify drives it
    ''' only once a saved list has been clicked in the grid.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Dates of the list on screen, shared with frmHolidayList and frmWeeklyOff: HlStaticID is the
    ''' key those dialogs find a row by, hllID 0 a date not yet saved, IsDeleted a date removed on
    ''' screen.
    ''' </summary>
    Private odt_HolidayList As DataTable
    ''' <summary>
    ''' Employees on the list, shared with frmHolidayEmployee; IsDeleted marks an employee taken off
    ''' the list on screen.
    ''' </summary>
    Private odt_HolidayEmployee As DataTable

#End Region

#Region " Interface Procedures "

    ''' <summary>
    ''' The name is required and must be unique among the other lists. hlID &lt;&gt; ? leaves out
    ''' the list being edited, so keeping the same name passes; with wl_HolidayID 0, every existing
    ''' list counts. Dates and employees are not checked here.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True

            If Trim(txtHolidayName.Text) = "" Then
                wf_IsValid = False
                epHoliday.SetError(txtHolidayName, "Please enter Holiday List Name")
                txtHolidayName.Focus()
            ElseIf clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Holiday WHERE hlName = ? AND hlID <> ?", _
                                                      New Object() {Trim(txtHolidayName.Text), wl_HolidayID}) > 0 Then
                wf_IsValid = False
                epHoliday.SetError(txtHolidayName, "Holiday List Name already exist")
                txtHolidayName.Focus()
            Else
                epHoliday.SetError(txtHolidayName, "")
            End If

        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' The header and its details are written in one transaction. The new hlID returned by
    ''' InsertStatement is stored in wl_HolidayID before wp_SaveDetails runs, because every
    ''' HolidayList insert and Employee update needs it.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Try
            lo_Tran.BeginTransaction()
            wl_HolidayID = lo_Tran.InsertStatement("INSERT INTO Holiday(hlName,hlDescription,hlIsActive) VALUES (?,?,?)", _
                                                   New Object() {Trim(txtHolidayName.Text), Trim(txtDescription.Text), chkIsActive.Checked})
            wp_SaveDetails(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            ' After a rollback the inserted hlID no longer exists. Resetting to 0 makes the next
            ' Save insert again instead of updating a row that is gone. The rethrow then lets
            ' btnSave_Click skip clearing, so the user's input stays on screen.
            wl_HolidayID = 0
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same transaction pattern as wp_Add, except that wl_HolidayID keeps its value on failure
    ''' because the list already exists.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Try
            lo_Tran.BeginTransaction()
            lo_Tran.UpdateStatement("UPDATE Holiday SET hlName = ?, hlDescription = ?, hlIsActive = ? WHERE hlID = ?", _
                                    New Object() {Trim(txtHolidayName.Text), Trim(txtDescription.Text), chkIsActive.Checked, wl_HolidayID})
            wp_SaveDetails(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the dates and employees of wl_HolidayID: removed saved dates are deleted, new dates
    ''' inserted, edited dates updated; employees taken off the list lose it, the others get it.
    ''' </summary>
    Private Sub wp_SaveDetails(ByVal lo_Tran As clsDataStore.Access.Transaction)
        ' For each date row: a removed row that was never saved (hllID 0) produces nothing; a
        ' removed saved row is deleted; a new row is inserted; a saved row is updated only if it
        ' changed. Example: (hllID 7, removed) gives DELETE 7, (0, kept) gives INSERT, and (7,
        ' kept, unchanged) gives no statement.
        For Each ldr_Row As DataRow In odt_HolidayList.Rows
            If ldr_Row("IsDeleted") = True Then
                If ldr_Row("hllID") > 0 Then
                    lo_Tran.DeleteStatement("DELETE FROM HolidayList WHERE hllID = ?", New Object() {ldr_Row("hllID")})
                End If
            ElseIf ldr_Row("hllID") = 0 Then
                lo_Tran.InsertStatement("INSERT INTO HolidayList(hlID,hllDate,hllName,hllNotes) VALUES (?,?,?,?)", _
                                        New Object() {wl_HolidayID, ldr_Row("hllDate"), ldr_Row("hllName"), ldr_Row("hllNotes")})
            ElseIf ldr_Row.RowState = DataRowState.Modified Then
                lo_Tran.UpdateStatement("UPDATE HolidayList SET hllDate = ?, hllName = ?, hllNotes = ? WHERE hllID = ?", _
                                        New Object() {ldr_Row("hllDate"), ldr_Row("hllName"), ldr_Row("hllNotes"), ldr_Row("hllID")})
            End If
        Next

        ' Every kept employee is written on each save, changed or not. Setting hlID moves that
        ' employee off any other list they followed.
        For Each ldr_Row As DataRow In odt_HolidayEmployee.Rows
            If ldr_Row("IsDeleted") = True Then
                ' AND hlID = ? clears the list only if the employee still follows this one, so an
                ' employee moved to another list in the meantime keeps that list.
                lo_Tran.UpdateStatement("UPDATE Employee SET hlID = NULL WHERE empID = ? AND hlID = ?", New Object() {ldr_Row("empID"), wl_HolidayID})
            Else
                lo_Tran.UpdateStatement("UPDATE Employee SET hlID = ? WHERE empID = ?", New Object() {wl_HolidayID, ldr_Row("empID")})
            End If
        Next
    End Sub

    ''' <summary>
    ''' The two count queries, one for employees on the list and one for timesheet rows using any of
    ''' its dates, are passed to CanDeleteStatements. The list is removed only when that returns
    ''' True. The Collection holds plain SQL text, so the id is concatenated into it.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Dim lo_Tran As clsDataStore.Access.Transaction
        Try
            If wl_HolidayID = 0 Then
                MsgBox("Please select the Holiday List to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Holiday List ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                lco_Collection.Add("SELECT COUNT(1) FROM Employee WHERE hlID = " & wl_HolidayID)
                lco_Collection.Add("SELECT COUNT(1) FROM Timesheet WHERE hllID IN (SELECT hllID FROM HolidayList WHERE hlID = " & wl_HolidayID & ")")

                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then
                    lo_Tran = New clsDataStore.Access.Transaction
                    Try
                        lo_Tran.BeginTransaction()
                        ' The dates are deleted before their header, and both deletes share one
                        ' transaction so neither is left behind alone.
                        lo_Tran.DeleteStatement("DELETE FROM HolidayList WHERE hlID = ?", New Object() {wl_HolidayID})
                        lo_Tran.DeleteStatement("DELETE FROM Holiday WHERE hlID = ?", New Object() {wl_HolidayID})
                        lo_Tran.CommitTransaction()
                    Catch ex As Exception
                        lo_Tran.RollbackTransaction()
                        Throw
                    End Try
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Holiday List cannot be deleted " & vbCrLf & "Holiday List already used in Employee/TimeSheet", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            ' Errors are shown here rather than rethrown, so the catch in btnDelete_Click is
            ' normally not reached.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lco_Collection = Nothing
        End Try
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' wp_AddTableStyles and grdHoliday_CellClick address these columns by position, so
            ' hlID must stay first and the column order must not change.
            grdHoliday.DataSource = clsDataStore.Access.FillStatement("SELECT hlID, hlName, hlDescription, hlIsActive FROM Holiday ORDER BY hlName")
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Dt As DataTable
        Try
            ' If no row is found the header fields keep their previous text, but the date and
            ' employee tables are still reloaded.
            ldt_Dt = clsDataStore.Access.FillStatement("SELECT * FROM Holiday WHERE hlID = ?", Nothing, New Object() {wl_HolidayID})
            If ldt_Dt.Rows.Count > 0 Then
                With ldt_Dt.Rows(0)
                    txtHolidayName.Text = IIf(.IsNull("hlName"), "", .Item("hlName"))
                    txtDescription.Text = IIf(.IsNull("hlDescription"), "", .Item("hlDescription"))
                    chkIsActive.Checked = ClsValueParser.BooleanValue(.Item("hlIsActive"))
                End With
            End If
            ' Rebuilding the detail tables throws away any unsaved date or employee changes made
            ' for the list that was on screen.
            wp_FillDetails()
            txtHolidayName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up a blank new list: the detail tables are rebuilt for hlID 0. The rights are then
    ''' applied again, so Save goes back to following wb_Add after a grid click had set it to
    ''' wb_Modify.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            wl_HolidayID = 0
            txtHolidayName.Text = ""
            txtDescription.Text = ""
            chkIsActive.Checked = True
            epHoliday.SetError(txtHolidayName, "")
            wp_FillDetails()
            txtHolidayName.Focus()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Dates and Employees "

    ''' <summary>
    ''' Rebuilds the date and employee tables from the database for wl_HolidayID (empty for a new
    ''' list) and shows the rows not removed on screen.
    ''' </summary>
    Private Sub wp_FillDetails()
        Dim ldt_Saved As DataTable
        Dim ldr_Row As DataRow

        odt_HolidayList = New DataTable
        ' HlStaticID gives every row a key before it has an hllID. The dialogs find rows by it,
        ' and because it starts at 1, the StaticID 0 passed by btnAddDate never matches an
        ' existing row.
        odt_HolidayList.Columns.Add("HlStaticID", GetType(Long))
        odt_HolidayList.Columns("HlStaticID").AutoIncrement = True
        odt_HolidayList.Columns("HlStaticID").AutoIncrementSeed = 1
        odt_HolidayList.PrimaryKey = New DataColumn() {odt_HolidayList.Columns("HlStaticID")}
        ' Rows the dialogs add get hllID 0 by default, which wp_SaveDetails treats as not yet
        ' saved.
        odt_HolidayList.Columns.Add("hllID", GetType(Long)).DefaultValue = 0
        odt_HolidayList.Columns.Add("hllDate", GetType(Date))
        odt_HolidayList.Columns.Add("hllName", GetType(String)).DefaultValue = ""
        odt_HolidayList.Columns.Add("hllNotes", GetType(String)).DefaultValue = ""
        odt_HolidayList.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False

        ldt_Saved = clsDataStore.Access.FillStatement("SELECT hllID, hllDate, hllName, hllNotes FROM HolidayList WHERE hlID = ? ORDER BY hllDate", Nothing, New Object() {wl_HolidayID})
        For Each ldr_Saved As DataRow In ldt_Saved.Rows
            ldr_Row = odt_HolidayList.NewRow
            ldr_Row("hllID") = ldr_Saved("hllID")
            ldr_Row("hllDate") = ldr_Saved("hllDate")
            ldr_Row("hllName") = IIf(IsDBNull(ldr_Saved("hllName")), "", ldr_Saved("hllName"))
            ldr_Row("hllNotes") = IIf(IsDBNull(ldr_Saved("hllNotes")), "", ldr_Saved("hllNotes"))
            odt_HolidayList.Rows.Add(ldr_Row)
        Next
        ' Rows read from the database count as unchanged, so only dates edited later get an UPDATE.
        odt_HolidayList.AcceptChanges()

        ' The view hides removed rows instead of deleting them, so they stay in the table for
        ' wp_SaveDetails to issue their DELETE. Sorting by date puts added dates in place.
        grdHolidayList.DataSource = New DataView(odt_HolidayList, "IsDeleted = False", "hllDate", DataViewRowState.CurrentRows)
        grdHolidayList.Columns("HlStaticID").Visible = False
        grdHolidayList.Columns("hllID").Visible = False
        grdHolidayList.Columns("IsDeleted").Visible = False
        grdHolidayList.Columns("hllDate").HeaderText = "Date"
        grdHolidayList.Columns("hllDate").Width = 90
        grdHolidayList.Columns("hllName").HeaderText = "Holiday"
        grdHolidayList.Columns("hllName").Width = 150
        grdHolidayList.Columns("hllNotes").HeaderText = "Description"
        grdHolidayList.Columns("hllNotes").Width = 160

        ' The same pattern is used for employees. No AcceptChanges is needed here, because
        ' wp_SaveDetails ignores RowState for employee rows.
        odt_HolidayEmployee = New DataTable
        odt_HolidayEmployee.Columns.Add("EmpStaticID", GetType(Long))
        odt_HolidayEmployee.Columns("EmpStaticID").AutoIncrement = True
        odt_HolidayEmployee.Columns("EmpStaticID").AutoIncrementSeed = 1
        odt_HolidayEmployee.PrimaryKey = New DataColumn() {odt_HolidayEmployee.Columns("EmpStaticID")}
        odt_HolidayEmployee.Columns.Add("empID", GetType(Long)).DefaultValue = 0
        odt_HolidayEmployee.Columns.Add("empName", GetType(String)).DefaultValue = ""
        odt_HolidayEmployee.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False

        ' Only employees whose hlID currently points at this list are loaded.
        ldt_Saved = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE hlID = ? ORDER BY empName", Nothing, New Object() {wl_HolidayID})
        For Each ldr_Saved As DataRow In ldt_Saved.Rows
            ldr_Row = odt_HolidayEmployee.NewRow
            ldr_Row("empID") = ldr_Saved("empID")
            ldr_Row("empName") = IIf(IsDBNull(ldr_Saved("empName")), "", ldr_Saved("empName"))
            odt_HolidayEmployee.Rows.Add(ldr_Row)
        Next

        grdEmployee.DataSource = New DataView(odt_HolidayEmployee, "IsDeleted = False", "empName", DataViewRowState.CurrentRows)
        grdEmployee.Columns("EmpStaticID").Visible = False
        grdEmployee.Columns("empID").Visible = False
        grdEmployee.Columns("IsDeleted").Visible = False
        grdEmployee.Columns("empName").HeaderText = "Employee Name"
        grdEmployee.Columns("empName").Width = 300
    End Sub

    ''' <summary>
    ''' The dialog receives this same DataTable, so rows it adds show up through the grid's view.
    ''' Nothing reaches the database until Save.
    ''' </summary>
    Private Sub btnAddDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDate.Click
        Dim lfrm_Date As New frmHolidayList
        Try
            lfrm_Date.StaticID = 0
            lfrm_Date.IsEdit = False
            lfrm_Date.odt_HolidayList = odt_HolidayList
            lfrm_Date.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ' The dialog is disposed in Finally, so it is released even when showing it fails.
            lfrm_Date.Dispose()
            lfrm_Date = Nothing
        End Try
    End Sub

    Private Sub btnEditDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDate.Click
        Dim lfrm_Date As New frmHolidayList
        Try
            ' CurrentRow is Nothing when the grid is empty, for example after every date has been
            ' removed.
            If grdHolidayList.CurrentRow Is Nothing Then
                MsgBox("Please select the Holiday to Edit", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' The HlStaticID key is passed rather than a row index, because the view's filter and
            ' sort make grid positions differ from table positions.
            lfrm_Date.StaticID = CType(grdHolidayList.CurrentRow.DataBoundItem, DataRowView).Row("HlStaticID")
            lfrm_Date.IsEdit = True
            lfrm_Date.odt_HolidayList = odt_HolidayList
            lfrm_Date.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_Date.Dispose()
            lfrm_Date = Nothing
        End Try
    End Sub

    Private Sub grdHolidayList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdHolidayList.CellDoubleClick
        ' Skips header double-clicks and reuses the Edit button's path, including its
        ' empty-selection check.
        If e.RowIndex >= 0 Then btnEditDate.PerformClick()
    End Sub

    Private Sub btnRemoveDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveDate.Click
        Try
            If grdHolidayList.CurrentRow Is Nothing Then
                MsgBox("Please select the Holiday to Remove", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' The view filter hides the row once it is marked. On Save a saved date is deleted,
            ' and a date that was never saved is simply dropped.
            CType(grdHolidayList.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnWeeklyOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeeklyOff.Click
        Dim lfrm_WeeklyOff As New frmWeeklyOff
        Try
            ' frmWeeklyOff works on the same date table as the Add and Edit dialogs.
            lfrm_WeeklyOff.Holiday = odt_HolidayList
            lfrm_WeeklyOff.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_WeeklyOff.Dispose()
            lfrm_WeeklyOff = Nothing
        End Try
    End Sub

    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Dim lfrm_Employee As New frmHolidayEmployee
        Try
            lfrm_Employee.StaticID = 0
            ' The employee dialog adds its rows directly to the shared employee table.
            lfrm_Employee.odt_HolidayEmployee = odt_HolidayEmployee
            lfrm_Employee.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_Employee.Dispose()
            lfrm_Employee = Nothing
        End Try
    End Sub

    Private Sub btnRemoveEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveEmployee.Click
        Try
            If grdEmployee.CurrentRow Is Nothing Then
                MsgBox("Please select the Employee to Remove", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' On Save this row's employee has hlID cleared, but only if they still follow this
            ' list.
            CType(grdEmployee.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' The date and employee tables are built for hlID 0, so both grids have their columns before
    ''' any list is clicked.
    ''' </summary>
    Private Sub frmHoliday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            wp_FillDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            ' Clearing the selection keeps the grid from showing a row as selected while the form
            ' is in new-list mode.
            grdHoliday.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wp_Add and wp_Edit rethrow on failure, and the error is caught below. Clear and Fill
            ' are then skipped, so the user's input and detail edits stay on screen.
            If wf_IsValid() Then
                If wl_HolidayID = 0 Then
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
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            wp_Delete()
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

    Private Sub grdHoliday_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdHoliday.CellClick
        Try
            ' Runs before the empty-grid check, so Save switches to wb_Modify even when no row is
            ' loaded.
            wp_CheckRightsOnGridClick()
            If grdHoliday.RowCount() = 0 Or grdHoliday.CurrentRow Is Nothing Then Exit Sub
            ' The hlID is read from column 0 by position, which relies on the column order of the
            ' query in wp_Fill.
            wl_HolidayID = CLng(grdHoliday(0, grdHoliday.CurrentRow.Index).Value)
            wp_Retrieve()
            epHoliday.SetError(txtHolidayName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmHoliday_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the reference held in ObjectForm.objfrmHoliday while the form is closing.
            ObjectForm.objfrmHoliday = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    Private Sub wp_AddTableStyles()
        Try
            With grdHoliday
                ' These indexes follow the column order of the SELECT in wp_Fill.
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Holiday List"
                .Columns(1).Width = 150
                .Columns(2).HeaderText = "Description"
                .Columns(2).Width = 170
                .Columns(3).HeaderText = "Is Active"
                .Columns(3).Width = 60
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Profile -1 skips the rights lookup, leaving the toolbar as designed.
            If Not gl_ProfileID = -1 Then
                Call gp_CheckModuleRights(eModules.Organization_Master_Holiday, wb_Add, wb_Modify, wb_Delete)
                TlStrip.Items(0).Enabled = wb_Add ''New
                ' Save follows wb_Add here because a cleared form inserts;
                ' wp_CheckRightsOnGridClick switches it once a saved list is picked.
                TlStrip.Items(2).Enabled = wb_Add ''Save
                TlStrip.Items(4).Enabled = wb_Delete ''Delete
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                ' A clicked row is saved through wp_Edit, so the modify right decides whether Save
                ' is allowed.
                TlStrip.Items(2).Enabled = wb_Modify ''Save
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
