'frmTask: tasks (Task table) with their team (EmployeeTask), Organization > Master > Task
Public Class frmTask

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' Zero means no row is selected, so Save inserts; otherwise the tsID of the clicked row.
    ''' </summary>
    Private wl_TaskID As Long
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Team of the task on screen: etID 0 is a member not yet saved, IsDeleted marks a member
    ''' removed on screen. frmTaskTMember adds its rows straight into this table.
    ''' </summary>
    Private odt_Team As DataTable

#End Region

#Region " Interface Procedures "

    ''' <summary>
    ''' Returns False and shows an error beside the task name when the name is blank or another task
    ''' already has it; on an exception it also returns False, so btnSave_Click saves nothing.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True

            ' Both checks use the trimmed name. The duplicate query leaves out wl_TaskID, so a
            ' task can be saved under its own name: editing task 5 named "Design" counts only rows
            ' named "Design" whose tsID is not 5.
            If Trim(txtTaskName.Text) = "" Then
                wf_IsValid = False
                epTask.SetError(txtTaskName, "Please enter Task Name")
                txtTaskName.Focus()
            ElseIf clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Task WHERE tsName = ? AND tsID <> ?", _
                                                      New Object() {Trim(txtTaskName.Text), wl_TaskID}) > 0 Then
                wf_IsValid = False
                epTask.SetError(txtTaskName, "Task Name already exist")
                txtTaskName.Focus()
            Else
                ' A valid name clears any error left by an earlier failed check.
                epTask.SetError(txtTaskName, "")
            End If

        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Try
            ' The task row and its team changes are written in one transaction, so a failure in
            ' either leaves neither in the database.
            lo_Tran.BeginTransaction()
            wl_TaskID = lo_Tran.InsertStatement("INSERT INTO Task(tsName,tsDescription,tsISActive,tsNotes,tsFwdCapture,tsIncludeInWrkHrs) VALUES (?,?,?,?,?,?)", _
                                                New Object() {Trim(txtTaskName.Text), Trim(txtDescription.Text), chkIsActive.Checked, Trim(txtNotes.Text), chkFwdCapture.Checked, chkIncludeInWrkHrs.Checked})
            ' wl_TaskID must already hold the ID returned by the insert, because wp_SaveTeam
            ' writes that ID into each new EmployeeTask row.
            wp_SaveTeam(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            ' Resetting the ID keeps the form in insert mode after a failed save. The rethrow
            ' skips wp_Clear in btnSave_Click, so the user's entries stay on screen.
            wl_TaskID = 0
            Throw
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Try
            lo_Tran.BeginTransaction()
            lo_Tran.UpdateStatement("UPDATE Task SET tsName = ?, tsDescription = ?, tsISActive = ?, tsNotes = ?, tsFwdCapture = ?, tsIncludeInWrkHrs = ? WHERE tsID = ?", _
                                    New Object() {Trim(txtTaskName.Text), Trim(txtDescription.Text), chkIsActive.Checked, Trim(txtNotes.Text), chkFwdCapture.Checked, chkIncludeInWrkHrs.Checked, wl_TaskID})
            wp_SaveTeam(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the team rows of wl_TaskID: removed saved members are deleted, new ones inserted.
    ''' </summary>
    Private Sub wp_SaveTeam(ByVal lo_Tran As clsDataStore.Access.Transaction)
        ' A row marked deleted that was never saved (etID 0) is skipped. A saved row not marked
        ' deleted is left as it is. For example, rows (etID 7, deleted), (etID 0, new) and (etID
        ' 0, deleted) give one DELETE and one INSERT.
        For Each ldr_Row As DataRow In odt_Team.Rows
            If ldr_Row("IsDeleted") = True Then
                If ldr_Row("etID") > 0 Then
                    lo_Tran.DeleteStatement("DELETE FROM EmployeeTask WHERE etID = ?", New Object() {ldr_Row("etID")})
                End If
            ElseIf ldr_Row("etID") = 0 Then
                lo_Tran.InsertStatement("INSERT INTO EmployeeTask(empID,tsID) VALUES (?,?)", New Object() {ldr_Row("empID"), wl_TaskID})
            End If
        Next
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Dim lo_Tran As clsDataStore.Access.Transaction
        Try
            ' A wl_TaskID of 0 means no task row was chosen from the grid, so there is nothing to
            ' delete.
            If wl_TaskID = 0 Then
                MsgBox("Please select the Task to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Task ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Each query counts the rows of another table that refer to this task. The task is
                ' deleted only when CanDeleteStatements returns True for this set.
                lco_Collection.Add("SELECT COUNT(1) FROM SubTask WHERE tsID = " & wl_TaskID)
                lco_Collection.Add("SELECT COUNT(1) FROM TimeSheetDetail WHERE tsID = " & wl_TaskID)
                lco_Collection.Add("SELECT COUNT(1) FROM Expense WHERE tsID = " & wl_TaskID)

                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then
                    lo_Tran = New clsDataStore.Access.Transaction
                    Try
                        lo_Tran.BeginTransaction()
                        ' EmployeeTask rows go first, before the Task row they refer to. Both
                        ' deletes share one transaction.
                        lo_Tran.DeleteStatement("DELETE FROM EmployeeTask WHERE tsID = ?", New Object() {wl_TaskID})
                        lo_Tran.DeleteStatement("DELETE FROM Task WHERE tsID = ?", New Object() {wl_TaskID})
                        lo_Tran.CommitTransaction()
                    Catch ex As Exception
                        lo_Tran.RollbackTransaction()
                        ' The rethrow reaches the outer Catch, which shows the message; wp_Clear
                        ' and wp_Fill are then skipped.
                        Throw
                    End Try
                    ' After a delete the form returns to insert mode and the grid is reloaded
                    ' without the task.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Task cannot be deleted " & vbCrLf & "Task already used in SubTask/TimeSheet/Expense", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lco_Collection = Nothing
        End Try
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' The column order of this query matters. wp_AddTableStyles styles columns by index,
            ' and grdTask_CellClick reads column 0 as tsID.
            grdTask.DataSource = clsDataStore.Access.FillStatement("SELECT tsID, tsName, tsDescription, tsIncludeInWrkHrs, tsISActive FROM Task ORDER BY tsName")
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Dt As DataTable
        Try
            ldt_Dt = clsDataStore.Access.FillStatement("SELECT * FROM Task WHERE tsID = ?", Nothing, New Object() {wl_TaskID})
            If ldt_Dt.Rows.Count > 0 Then
                With ldt_Dt.Rows(0)
                    ' Null database fields become empty text.
                    txtTaskName.Text = IIf(.IsNull("tsName"), "", .Item("tsName"))
                    txtDescription.Text = IIf(.IsNull("tsDescription"), "", .Item("tsDescription"))
                    txtNotes.Text = IIf(.IsNull("tsNotes"), "", .Item("tsNotes"))
                    chkFwdCapture.Checked = ClsValueParser.BooleanValue(.Item("tsFwdCapture"))
                    chkIncludeInWrkHrs.Checked = ClsValueParser.BooleanValue(.Item("tsIncludeInWrkHrs"))
                    chkIsActive.Checked = ClsValueParser.BooleanValue(.Item("tsISActive"))
                End With
            End If
            ' The team is rebuilt from the database, so unsaved team changes are lost when another
            ' task is retrieved.
            wp_FillTeam()
            txtTaskName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' The ID is reset before wp_FillTeam so the team is reloaded for ID 0, not for the
            ' task shown before.
            wl_TaskID = 0
            txtTaskName.Text = ""
            txtDescription.Text = ""
            txtNotes.Text = ""
            chkFwdCapture.Checked = False
            ' A new task starts active and included in work hours, with forward capture off.
            chkIncludeInWrkHrs.Checked = True
            chkIsActive.Checked = True
            epTask.SetError(txtTaskName, "")
            wp_FillTeam()
            txtTaskName.Focus()
            ' Rerunning the rights check sets Save back to the add right, undoing the modify right
            ' applied by a grid click.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Team "

    ''' <summary>
    ''' Rebuilds odt_Team from EmployeeTask for wl_TaskID (empty for a new task) and shows the
    ''' members not removed on screen.
    ''' </summary>
    Private Sub wp_FillTeam()
        Dim ldt_Saved As DataTable
        Dim ldr_Row As DataRow

        ' A fresh table is built on each call, so rows added to the previous table are dropped.
        odt_Team = New DataTable
        odt_Team.Columns.Add("TeamStaticID", GetType(Long))
        ' The auto-numbered key keeps unsaved members distinct, since they all share etID 0.
        odt_Team.Columns("TeamStaticID").AutoIncrement = True
        odt_Team.Columns("TeamStaticID").AutoIncrementSeed = 1
        odt_Team.PrimaryKey = New DataColumn() {odt_Team.Columns("TeamStaticID")}
        ' These defaults mean a row added without values is treated as an unsaved, not-removed
        ' member.
        odt_Team.Columns.Add("etID", GetType(Long)).DefaultValue = 0
        odt_Team.Columns.Add("empID", GetType(Long)).DefaultValue = 0
        odt_Team.Columns.Add("empName", GetType(String)).DefaultValue = ""
        odt_Team.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False

        ' The LEFT JOIN keeps members whose employee row is missing. Their null name is shown as
        ' empty text below.
        ldt_Saved = clsDataStore.Access.FillStatement("SELECT EmployeeTask.etID, EmployeeTask.empID, Employee.empName FROM EmployeeTask LEFT JOIN Employee ON EmployeeTask.empID = Employee.empID WHERE EmployeeTask.tsID = ? ORDER BY Employee.empName", Nothing, _
                                                      New Object() {wl_TaskID})
        For Each ldr_Saved As DataRow In ldt_Saved.Rows
            ldr_Row = odt_Team.NewRow
            ldr_Row("etID") = ldr_Saved("etID")
            ldr_Row("empID") = ldr_Saved("empID")
            ldr_Row("empName") = IIf(IsDBNull(ldr_Saved("empName")), "", ldr_Saved("empName"))
            odt_Team.Rows.Add(ldr_Row)
        Next

        ' The view hides members marked IsDeleted but keeps them in odt_Team, so wp_SaveTeam can
        ' still delete them, and sorts the rest by name.
        grdTeam.DataSource = New DataView(odt_Team, "IsDeleted = False", "empName", DataViewRowState.CurrentRows)
        grdTeam.Columns("TeamStaticID").Visible = False
        grdTeam.Columns("etID").Visible = False
        grdTeam.Columns("empID").Visible = False
        grdTeam.Columns("IsDeleted").Visible = False
        grdTeam.Columns("empName").HeaderText = "Employee Name"
        grdTeam.Columns("empName").Width = 280
    End Sub

    Private Sub btnAddMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMember.Click
        Dim lfrm_Member As New frmTaskTMember
        Try
            lfrm_Member.StaticID = 0
            ' The dialog works on odt_Team itself, so the rows it adds show through the grid's
            ' view without reloading.
            lfrm_Member.odt_TeamMembers = odt_Team
            lfrm_Member.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_Member.Dispose()
            lfrm_Member = Nothing
        End Try
    End Sub

    Private Sub btnRemoveMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMember.Click
        Try
            If grdTeam.CurrentRow Is Nothing Then
                MsgBox("Please select the Team Member to Remove", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            ' The member is only flagged here. Nothing is written until Save, and the view filter
            ' hides the row at once.
            CType(grdTeam.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied before the grid and team are loaded.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            wp_FillTeam()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            ' Clearing the selection keeps the grid from showing the old task as chosen while the
            ' form is in insert mode.
            grdTask.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wl_TaskID decides insert or update. Clear and refill run only if the save did not
            ' throw, because an exception jumps to the Catch.
            If wf_IsValid() Then
                If wl_TaskID = 0 Then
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

    Private Sub grdTask_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTask.CellClick
        Try
            ' The rights check runs before the empty-grid check, so Save follows the modify right
            ' even when no row is read.
            wp_CheckRightsOnGridClick()
            If grdTask.RowCount() = 0 Or grdTask.CurrentRow Is Nothing Then Exit Sub
            ' Column 0 is tsID, hidden by wp_AddTableStyles.
            wl_TaskID = CLng(grdTask(0, grdTask.CurrentRow.Index).Value)
            wp_Retrieve()
            epTask.SetError(txtTaskName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmTask_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The shared reference to this form is cleared as it closes.
            ObjectForm.objfrmTask = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    Private Sub wp_AddTableStyles()
        Try
            With grdTask
                ' The indexes follow the SELECT order in wp_Fill; changing that query means
                ' changing these.
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Task Name"
                .Columns(1).Width = 180
                .Columns(2).HeaderText = "Description"
                .Columns(2).Width = 200
                .Columns(3).HeaderText = "Work Hours"
                .Columns(3).Width = 80
                .Columns(4).HeaderText = "Is Active"
                .Columns(4).Width = 80
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' With a profile ID of -1 no rights are read and the toolbar keeps its designed state.
            If Not gl_ProfileID = -1 Then
                Call gp_CheckModuleRights(eModules.Organization_Master_Task, wb_Add, wb_Modify, wb_Delete)
                ' For a new record, Save is tied to the add right. wp_CheckRightsOnGridClick
                ' switches it to the modify right once a saved task is selected.
                TlStrip.Items(0).Enabled = wb_Add ''New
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
                ' Editing a saved task needs the modify right, so Save follows wb_Modify until
                ' wp_Clear resets it.
                TlStrip.Items(2).Enabled = wb_Modify ''Save
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
