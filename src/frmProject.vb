'frmProject: projects (Project table) with their team (EmployeeProject)
'Project Manager > Master > Project (LoadProject 9: own projects) and Organization > Master > Project (13: all)
Public Class frmProject

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' Zero means no row is selected, so Save inserts; otherwise the PMID of the clicked row.
    ''' </summary>
    Private wl_ProjectID As Long
    ''' <summary>
    ''' Module id the caller opened the screen with (eModules). 9 limits it to the projects the
    ''' signed-in employee manages; any other value shows all projects.
    ''' </summary>
    Private wl_ModID As Long
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Team of the project on screen: epID 0 is a member not yet saved, IsDeleted marks a member
    ''' removed on screen. frmTeamMember adds its rows straight into this table.
    ''' </summary>
    Private odt_Team As DataTable

#End Region

    Public Property LoadProject() As Int64
        Set(ByVal Value As Int64)
            wl_ModID = Value
        End Set
        Get
            LoadProject = wl_ModID
        End Get
    End Property

#Region " Interface Procedures "

    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True

            If dtpEndDate.Checked And dtpEndDate.Value.Date < dtpStartDate.Value.Date Then
                wf_IsValid = False
                epProject.SetError(dtpEndDate, "End Date cannot be less than Start Date")
                dtpEndDate.Focus()
            Else
                epProject.SetError(dtpEndDate, "")
            End If

            If IsNothing(cboProjectManager.SelectedValue) Then
                wf_IsValid = False
                epProject.SetError(cboProjectManager, "Please select the Project Manager")
                cboProjectManager.Focus()
            Else
                epProject.SetError(cboProjectManager, "")
            End If

            If Trim(txtProjectName.Text) = "" Then
                wf_IsValid = False
                epProject.SetError(txtProjectName, "Please enter Project Name")
                txtProjectName.Focus()
            ElseIf clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Project WHERE PMName = ? AND PMID <> ?", _
                                                      New Object() {Trim(txtProjectName.Text), wl_ProjectID}) > 0 Then
                wf_IsValid = False
                epProject.SetError(txtProjectName, "Project Name already exist")
                txtProjectName.Focus()
            Else
                epProject.SetError(txtProjectName, "")
            End If

        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Column values in the order of the INSERT and UPDATE below; an unchecked end date is stored
    ''' as null.
    ''' </summary>
    Private Function wf_Values() As Object()
        Return New Object() {Trim(txtProjectName.Text), Trim(txtDescription.Text), dtpStartDate.Value.Date, _
                             IIf(dtpEndDate.Checked, dtpEndDate.Value.Date, DBNull.Value), Trim(txtNotes.Text), _
                             cboProjectManager.SelectedValue, nudEstimatedHours.Value, nudEstimatedCost.Value, chkIsActive.Checked}
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Try
            lo_Tran.BeginTransaction()
            ' The id returned by InsertStatement is stored before wp_SaveTeam runs, because the
            ' new EmployeeProject rows take their pmID from wl_ProjectID.
            wl_ProjectID = lo_Tran.InsertStatement("INSERT INTO Project(PMName,PMDescription,PMStartDate,PMEndDate,PMNotes,empID,PMEstimatedHours,PMEstimatedCost,PMIsActive) VALUES (?,?,?,?,?,?,?,?,?)", _
                                                   wf_Values())
            wp_SaveTeam(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            ' Resetting to zero keeps the form in insert mode after the rollback, so the next Save
            ' inserts again instead of updating an id that was never committed. The rethrow lets
            ' btnSave_Click show the error and skip wp_Clear, so the user's entries stay on
            ' screen.
            wl_ProjectID = 0
            Throw
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Dim lo_Values As New ArrayList(wf_Values())
        Try
            ' PMID goes last because it fills the tenth placeholder, the one in the WHERE clause.
            lo_Values.Add(wl_ProjectID)
            lo_Tran.BeginTransaction()
            lo_Tran.UpdateStatement("UPDATE Project SET PMName = ?, PMDescription = ?, PMStartDate = ?, PMEndDate = ?, PMNotes = ?, empID = ?, PMEstimatedHours = ?, PMEstimatedCost = ?, PMIsActive = ? WHERE PMID = ?", _
                                    lo_Values.ToArray())
            wp_SaveTeam(lo_Tran)
            lo_Tran.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' wl_ProjectID is kept here because the project row still exists; only this save's
            ' changes are undone.
            lo_Tran.RollbackTransaction()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the team rows of wl_ProjectID: removed saved members are deleted, new ones inserted.
    ''' </summary>
    Private Sub wp_SaveTeam(ByVal lo_Tran As clsDataStore.Access.Transaction)
        ' Each team row falls into one of four cases. A removed row that was saved (epID above 0)
        ' is deleted. A removed row that was never saved is skipped, since it exists only in
        ' memory. A kept row with epID 0 is inserted. A kept row that was saved needs no write.
        ' This runs inside the caller's transaction, so a failing statement also rolls back the
        ' project write.
        For Each ldr_Row As DataRow In odt_Team.Rows
            If ldr_Row("IsDeleted") = True Then
                If ldr_Row("epID") > 0 Then
                    lo_Tran.DeleteStatement("DELETE FROM EmployeeProject WHERE epID = ?", New Object() {ldr_Row("epID")})
                End If
            ElseIf ldr_Row("epID") = 0 Then
                lo_Tran.InsertStatement("INSERT INTO EmployeeProject(empID,pmID) VALUES (?,?)", New Object() {ldr_Row("empID"), wl_ProjectID})
            End If
        Next
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Dim lo_Tran As clsDataStore.Access.Transaction
        Try
            If wl_ProjectID = 0 Then
                MsgBox("Please select the Project to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Project ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Each query counts rows in another table that still refer to this project. The
                ' project is removed only when CanDeleteStatements accepts all four queries. The
                ' id is a Long, so it is joined into the text without quotes.
                lco_Collection.Add("SELECT COUNT(1) FROM [Work] WHERE PMId = " & wl_ProjectID)
                lco_Collection.Add("SELECT COUNT(1) FROM TimeSheetDetail WHERE PMID = " & wl_ProjectID)
                lco_Collection.Add("SELECT COUNT(1) FROM Expense WHERE pmID = " & wl_ProjectID)
                lco_Collection.Add("SELECT COUNT(1) FROM AdhocProjectEmployee WHERE pmID = " & wl_ProjectID)

                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then
                    lo_Tran = New clsDataStore.Access.Transaction
                    Try
                        lo_Tran.BeginTransaction()
                        ' Team rows are deleted before the project row, in one transaction, so if
                        ' either delete fails both stay in place.
                        lo_Tran.DeleteStatement("DELETE FROM EmployeeProject WHERE pmID = ?", New Object() {wl_ProjectID})
                        lo_Tran.DeleteStatement("DELETE FROM Project WHERE PMID = ?", New Object() {wl_ProjectID})
                        lo_Tran.CommitTransaction()
                    Catch ex As Exception
                        lo_Tran.RollbackTransaction()
                        ' The rethrow reaches the outer Catch, which shows the message. wp_Clear
                        ' and wp_Fill are skipped, so the project stays selected and listed.
                        Throw
                    End Try
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Project cannot be deleted " & vbCrLf & "Project already used in Work/TimeSheet/Expense/Adhoc Project", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lco_Collection = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' PMID must stay the first column and the column order must not change. wp_AddTableStyles
    ''' styles the columns by position, and grdProject_CellClick reads the id from column 0. In the
    ''' project-manager module, both the grid and the manager list are limited to the signed-in
    ''' employee in gl_EmpID.
    ''' </summary>
    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT Project.PMID, Project.PMName, Employee.empName, Project.PMStartDate, Project.PMEndDate, Project.PMIsActive " & _
                     "FROM Project LEFT JOIN Employee ON Project.empID = Employee.empID "
            If wl_ModID = eModules.ProjectManager_Master_Project Then
                grdProject.DataSource = clsDataStore.Access.FillStatement(ls_SQL & "WHERE Project.empID = ? ORDER BY Project.PMName", Nothing, New Object() {gl_EmpID})
            Else
                grdProject.DataSource = clsDataStore.Access.FillStatement(ls_SQL & "ORDER BY Project.PMName")
            End If
            ' Styles are applied after every rebind because the grid's columns come from the new
            ' DataSource.
            wp_AddTableStyles()

            If wl_ModID = eModules.ProjectManager_Master_Project Then
                cboProjectManager.DataSource = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE empID = ?", Nothing, New Object() {gl_EmpID})
            Else
                cboProjectManager.DataSource = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee ORDER BY empName")
            End If
            cboProjectManager.DisplayMember = "empName"
            cboProjectManager.ValueMember = "empID"
            ' Binding the list can move its selection, so wp_SetManager runs afterwards to set the
            ' selection this module needs.
            wp_SetManager()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A project manager (LoadProject 9) is always the manager of the projects he keeps here.
    ''' </summary>
    Private Sub wp_SetManager()
        ' In the project-manager module the list holds only the signed-in employee, so index 0 is
        ' that employee and the box is locked. Any other module clears the selection, so the user
        ' must pick a manager, which wf_IsValid requires. wp_Clear calls this too, so New resets
        ' the manager the same way.
        If wl_ModID = eModules.ProjectManager_Master_Project Then
            If cboProjectManager.Items.Count > 0 Then cboProjectManager.SelectedIndex = 0
            cboProjectManager.Enabled = False
        ElseIf cboProjectManager.Items.Count > 0 Then
            cboProjectManager.SelectedIndex = -1
        End If
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Dt As DataTable
        Try
            ' If the project was deleted in the meantime, no row comes back. The fields then keep
            ' their previous values, but the team is still reloaded for this id.
            ldt_Dt = clsDataStore.Access.FillStatement("SELECT * FROM Project WHERE PMID = ?", Nothing, New Object() {wl_ProjectID})
            If ldt_Dt.Rows.Count > 0 Then
                With ldt_Dt.Rows(0)
                    txtProjectName.Text = IIf(.IsNull("PMName"), "", .Item("PMName"))
                    txtDescription.Text = IIf(.IsNull("PMDescription"), "", .Item("PMDescription"))
                    txtNotes.Text = IIf(.IsNull("PMNotes"), "", .Item("PMNotes"))
                    If .IsNull("empID") Then
                        cboProjectManager.SelectedIndex = -1
                    Else
                        wp_SelectValue(cboProjectManager, .Item("empID"))
                    End If
                    dtpStartDate.Value = IIf(.IsNull("PMStartDate"), Today, .Item("PMStartDate"))
                    If .IsNull("PMEndDate") Then
                        dtpEndDate.Value = Today
                        dtpEndDate.Checked = False
                    Else
                        dtpEndDate.Value = .Item("PMEndDate")
                        dtpEndDate.Checked = True
                    End If
                    ' Assigning a stored value outside the NumericUpDown's Minimum to Maximum
                    ' range throws. That ends the load in the Catch before wp_FillTeam runs.
                    nudEstimatedHours.Value = IIf(.IsNull("PMEstimatedHours"), 0, .Item("PMEstimatedHours"))
                    nudEstimatedCost.Value = IIf(.IsNull("PMEstimatedCost"), 0, .Item("PMEstimatedCost"))
                    chkIsActive.Checked = ClsValueParser.BooleanValue(.Item("PMIsActive"))
                End With
            End If
            ' Reloading the team discards any unsaved additions or removals made on the project
            ' shown before.
            wp_FillTeam()
            txtProjectName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Selects the item whose value equals the id read from the database, whatever numeric type
    ''' the list and the row carry; no match leaves nothing selected.
    ''' </summary>
    Private Sub wp_SelectValue(ByVal cbo As ComboBox, ByVal value As Object)
        cbo.SelectedIndex = -1
        ' The loop does not stop at the first match, so if two items share a value the last one
        ' stays selected. CLng on both sides makes, for example, an Integer 5 in the list equal a
        ' Long 5 from the row. Each item is cast to DataRowView, which holds while the list is
        ' bound to a DataTable as wp_Fill does.
        For li_Index As Integer = 0 To cbo.Items.Count - 1
            If CLng(CType(cbo.Items(li_Index), DataRowView)(cbo.ValueMember)) = CLng(value) Then cbo.SelectedIndex = li_Index
        Next
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Zero makes the next Save insert, and it makes wp_FillTeam below load an empty team.
            wl_ProjectID = 0
            txtProjectName.Text = ""
            txtDescription.Text = ""
            txtNotes.Text = ""
            dtpStartDate.Value = Today
            dtpEndDate.Value = Today
            dtpEndDate.Checked = False
            nudEstimatedHours.Value = 0
            nudEstimatedCost.Value = 0
            chkIsActive.Checked = True
            wp_SetManager()
            epProject.SetError(txtProjectName, "")
            epProject.SetError(cboProjectManager, "")
            epProject.SetError(dtpEndDate, "")
            wp_FillTeam()
            txtProjectName.Focus()
            ' Restores the toolbar to the Add right, since a grid click may have set Save from the
            ' Modify right.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Team "

    ''' <summary>
    ''' Rebuilds odt_Team from EmployeeProject for wl_ProjectID (empty for a new project) and shows
    ''' the members not removed on screen.
    ''' </summary>
    Private Sub wp_FillTeam()
        Dim ldt_Saved As DataTable
        Dim ldr_Row As DataRow

        ' A new table is built on every call, so a reference to the old one no longer affects the
        ' grid. btnAddMember_Click hands over the current table each time it opens the dialog.
        odt_Team = New DataTable
        odt_Team.Columns.Add("TeamStaticID", GetType(Long))
        odt_Team.Columns("TeamStaticID").AutoIncrement = True
        odt_Team.Columns("TeamStaticID").AutoIncrementSeed = 1
        odt_Team.PrimaryKey = New DataColumn() {odt_Team.Columns("TeamStaticID")}
        ' With these defaults, a row added with only empID and empName set gets epID 0 and
        ' IsDeleted False. wp_SaveTeam treats such a row as a new member to insert.
        odt_Team.Columns.Add("epID", GetType(Long)).DefaultValue = 0
        odt_Team.Columns.Add("empID", GetType(Long)).DefaultValue = 0
        odt_Team.Columns.Add("empName", GetType(String)).DefaultValue = ""
        odt_Team.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False

        ' The LEFT JOIN keeps a member whose Employee row is missing; that member's name then
        ' shows as empty.
        ldt_Saved = clsDataStore.Access.FillStatement("SELECT EmployeeProject.epID, EmployeeProject.empID, Employee.empName FROM EmployeeProject LEFT JOIN Employee ON EmployeeProject.empID = Employee.empID WHERE EmployeeProject.pmID = ? ORDER BY Employee.empName", Nothing, _
                                                      New Object() {wl_ProjectID})
        For Each ldr_Saved As DataRow In ldt_Saved.Rows
            ldr_Row = odt_Team.NewRow
            ldr_Row("epID") = ldr_Saved("epID")
            ldr_Row("empID") = ldr_Saved("empID")
            ldr_Row("empName") = IIf(IsDBNull(ldr_Saved("empName")), "", ldr_Saved("empName"))
            odt_Team.Rows.Add(ldr_Row)
        Next

        ' The view hides rows flagged IsDeleted and sorts by name. Because it reads odt_Team
        ' directly, rows added or flagged later appear or vanish without rebinding.
        grdTeam.DataSource = New DataView(odt_Team, "IsDeleted = False", "empName", DataViewRowState.CurrentRows)
        grdTeam.Columns("TeamStaticID").Visible = False
        grdTeam.Columns("epID").Visible = False
        grdTeam.Columns("empID").Visible = False
        grdTeam.Columns("IsDeleted").Visible = False
        grdTeam.Columns("empName").HeaderText = "Employee Name"
        grdTeam.Columns("empName").Width = 280
    End Sub

    Private Sub btnAddMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMember.Click
        Dim lfrm_Member As New frmTeamMember
        Try
            lfrm_Member.StaticID = 0
            ' The same table object is passed, not a copy. Rows the dialog adds therefore land in
            ' odt_Team and show in grdTeam through its view.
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
            ' The row is flagged rather than removed, so wp_SaveTeam can still see it and delete
            ' the saved EmployeeProject record. The view's filter hides it at once. Nothing is
            ' written to the database until Save.
            CType(grdTeam.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are set first, then the grid is bound. wp_FillTeam runs while wl_ProjectID is
            ' still zero, so the team starts empty.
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
            grdProject.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Invalid input stops here, with the error icons from wf_IsValid shown and nothing
            ' written. After a successful save the form is cleared and the grid reloaded. When
            ' wp_Add or wp_Edit throws, both steps are skipped and the entries stay on screen.
            If wf_IsValid() Then
                If wl_ProjectID = 0 Then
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

    Private Sub grdProject_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProject.CellClick
        Try
            ' This runs before the row check, so Save follows the Modify right on any click in the
            ' grid, even one that then exits without loading a project.
            wp_CheckRightsOnGridClick()
            If grdProject.RowCount() = 0 Or grdProject.CurrentRow Is Nothing Then Exit Sub
            ' Column 0 holds the hidden PMID from the wp_Fill query.
            wl_ProjectID = CLng(grdProject(0, grdProject.CurrentRow.Index).Value)
            wp_Retrieve()
            epProject.SetError(txtProjectName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmProject_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The shared reference is cleared only when it points to this instance, so closing one
            ' form does not drop a reference to another.
            If ObjectForm.objfrmProject Is Me Then ObjectForm.objfrmProject = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    ''' <summary>
    ''' Columns are styled by position in the order of the wp_Fill SELECT: PMID, name, manager name,
    ''' start date, end date and active flag.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdProject
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Project Name"
                .Columns(1).Width = 170
                .Columns(2).HeaderText = "Project Manager"
                .Columns(2).Width = 140
                .Columns(3).HeaderText = "Start Date"
                .Columns(3).Width = 80
                .Columns(4).HeaderText = "End Date"
                .Columns(4).Width = 80
                .Columns(5).HeaderText = "Is Active"
                .Columns(5).Width = 70
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the rights check and leaves the toolbar unchanged.
            ' Otherwise the project-manager module and the organization module are each checked
            ' against their own rights.
            If Not gl_ProfileID = -1 Then
                If wl_ModID = eModules.ProjectManager_Master_Project Then
                    Call gp_CheckModuleRights(eModules.ProjectManager_Master_Project, wb_Add, wb_Modify, wb_Delete)
                Else
                    Call gp_CheckModuleRights(eModules.Organization_Master_Project, wb_Add, wb_Modify, wb_Delete)
                End If
                ' New and Save both follow the Add right here, because a cleared form can only
                ' insert.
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
                ' Only Save changes here. Once a project is loaded, saving means updating it, so
                ' the Modify right applies; wp_Clear later sets Save back from wb_Add.
                TlStrip.Items(2).Enabled = wb_Modify ''Save
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
