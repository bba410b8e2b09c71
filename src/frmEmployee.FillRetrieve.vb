Imports System.Data.SqlClient

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Fills the employee grid and every lookup combo on the form, and wp_Retrieve depends on this
    ''' having run because it selects combo items by value. Load calls it after the rights check and
    ''' before wp_DataTable. Only the grid rows and the reporting-manager list depend on wl_ModID;
    ''' the other lookups are the same in every mode.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String = ""
        Try

            ' Each case binds the grid and then leaves ls_SQL holding the query for the manager
            ' combos, which runs after the Select. For a wl_ModID other than 11, 28 or 49, the
            ' grid is left unbound and ls_SQL reaches the manager-combo fill still empty.
            Select Case wl_ModID
                Case 11
                    ' Mode 11 lists employees assigned to any project whose Project.empID is the
                    ' current user (gl_EmpID). DISTINCT keeps an employee on two such projects to
                    ' a single row. The WHERE on Project.empID drops the rows the LEFT JOIN leaves
                    ' without a project.
                    ls_SQL = "SELECT DISTINCT(EmployeeProject.empID),Employee.empName, empAddress, empMobileNo, empEmail  " & _
                             "FROM (EmployeeProject  LEFT JOIN Employee ON Employee.empID = EmployeeProject.empID) " & _
                             "LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                             "WHERE Project.empID = " & gl_EmpID
                    grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

                    ' The manager list is the same set of employees plus the current user, added
                    ' through UNION. UNION also removes a duplicate if the user is assigned to
                    ' their own project. The ORDER BY sorts the whole combined result by empName.
                    ls_SQL = "SELECT DISTINCT(EmployeeProject.empID),empName " & _
                             "FROM (EmployeeProject  LEFT JOIN Employee ON Employee.empID = EmployeeProject.empID) " & _
                             "LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                             "WHERE Project.empID = " & gl_EmpID & _
                             " UNION " & _
                             " SELECT Employee.empID,Employee.empName FROM Employee " & _
                             "WHERE empID = " & gl_EmpID & _
                             " ORDER BY empName"

                    ' In this mode the manager combo is read-only, so it only shows the stored
                    ' manager that wp_Retrieve selects.
                    cboReportingManager.Enabled = False
                Case 28
                    ' Mode 28 shows every employee, unfiltered and sorted by name.
                    ls_SQL = "SELECT empID,empName,empAddress,empMobileNo,empEmail FROM Employee  " & _
                             "ORDER BY empName"
                    grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

                    ' In mode 28 any employee can be picked as manager, and the combo stays
                    ' enabled.
                    ls_SQL = "SELECT empID,empName FROM Employee ORDER BY empName"
                Case 49
                    ' Mode 49 lists only employees whose reporting manager is the current user.
                    ' There is no ORDER BY here, so the grid keeps the order in which the database
                    ' returns the rows.
                    ls_SQL = "SELECT empID,empName,empAddress,empMobileNo,empEmail " & _
                                  "FROM Employee " & _
                                  "WHERE empReportingMngr_empID = " & gl_EmpID
                    grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

                    ' The full employee list is loaded so any stored manager can still be shown,
                    ' but the combo is disabled below.
                    ls_SQL = "SELECT empID,empName FROM Employee ORDER BY empName"
                    cboReportingManager.Enabled = False
            End Select

            ' Each manager combo gets the result of its own call. Two combos bound to one
            ' DataTable under the same BindingContext would share a current position, so picking
            ' in one would move the other.
            cboReportingManager.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            cboSRM.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            ' DisplayMember and ValueMember map to the columns of the query above. wp_Retrieve
            ' later sets SelectedValue to an empID, so ValueMember must stay empID.
            cboReportingManager.DisplayMember = "empName"
            cboReportingManager.ValueMember = "empID"
            ' Binding selects the first row automatically; resetting to -1 makes a new record
            ' start with no manager chosen. The same reset follows each combo binding below.
            If cboReportingManager.Items.Count > 0 Then cboReportingManager.SelectedIndex = -1

            cboSRM.DisplayMember = "empName"
            cboSRM.ValueMember = "empID"
            If cboSRM.Items.Count > 0 Then cboSRM.SelectedIndex = -1

            ' Designation choices are the active usrChild rows under parent id 3. The active flag
            ' is compared with whatever literal ClsValueParser.BooleanValue produces for True.
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                     " WHERE usrpID = 3" & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                     " ORDER BY usrcName"

            ' Both designation combos get their own result for the same reason as the manager
            ' combos.
            cboDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            cboDesignation.DisplayMember = "usrcName"
            cboDesignation.ValueMember = "usrcID"
            If cboDesignation.Items.Count > 0 Then cboDesignation.SelectedIndex = -1

            cboSDesignation.DisplayMember = "usrcName"
            cboSDesignation.ValueMember = "usrcID"
            If cboSDesignation.Items.Count > 0 Then cboSDesignation.SelectedIndex = -1

            ' Leaving reasons come from the active usrChild rows under parent id 2.
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                     " WHERE usrpID = 2 " & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                     " ORDER BY usrcName"

            cboLeavingReason.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboLeavingReason.DisplayMember = "usrcName"
            cboLeavingReason.ValueMember = "usrcID"
            If cboLeavingReason.Items.Count > 0 Then cboLeavingReason.SelectedIndex = -1

            ' Profiles are not filtered by an active flag, so every profile can be chosen.
            ls_SQL = "SELECT profID,profName FROM Profile " & _
                     "ORDER BY profName"
            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = -1

            ' Only active holiday lists are offered. With no ORDER BY, they appear in the order
            ' the database returns them.
            ls_SQL = "SELECT hlID,hlName FROM Holiday WHERE hlIsActive = " & ClsValueParser.BooleanValue(True)
            cboHldLst.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboHldLst.DisplayMember = "hlName"
            cboHldLst.ValueMember = "hlID"
            If cboHldLst.Items.Count > 0 Then cboHldLst.SelectedIndex = -1

            ' The condition 1 <> 1 matches no rows but still returns the PMID and PMName columns.
            ' This gives grdPMOf its columns before any employee is chosen; wp_Retrieve later
            ' rebinds the grid to odt_PMOf.
            ls_SQL = "SELECT PMID,PMName " & _
                     "FROM Project " & _
                     "WHERE 1 <> 1"
            grdPMOf.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            ' Any failure ends the fill at that point, so combos bound before the error keep their
            ' data and the later ones stay empty.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected employee into the edit controls, then loads the employee's child rows
    ''' into the form-level tables (odt_Project, odt_Task, odt_AhcPro, odt_AhcEmp, odt_EmpLeave,
    ''' odt_PMOf). It then sets wb_Flag from the license limit and adjusts which controls are
    ''' enabled. The combos must already be bound by wp_Fill for the SelectedValue assignments to
    ''' find their items.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim ls_SQL As String
        Dim obj_Dt As New DataTable
        Dim ll_MaxUser As Long
        Dim ll_UserADO As Long

        Try
            ' The id is read by column name from the current grid row, replacing the value the
            ' caller set from column 0. If there is no current row, the exception is caught below
            ' and shown in a message box.
            wl_EmpID = grdEmployee.CurrentRow.Cells.Item("empID").Value

            ' Retreiving Employee Table Values
            ls_SQL = " SELECT empID,empName,empAddress,empTelNo,empMobileNo,empEmail, " & _
                     " empJoinDate,empLeaveDate,empLeaveReason_usrcID,empNotes,empLoginID, " & _
                     " empPassword,profID,empCostPerHr,empLOB,empLOC,empCC," & _
                     "empDesig_usrcID, empReportingMngr_empID,empBaseHrs," & _
                     "empBackdtEntryDays,hlID,empLeaveEffectiveDate,empOTCostPerHr,empIsActive " & _
                     " FROM Employee " & _
                     "WHERE empId = " & wl_EmpID

            ' The returned table replaces the empty DataTable created at declaration.
            obj_Dt = clsDataStore.Access.FillStatement(ls_SQL)

            ' If no row is found, the edit controls are left as they were, but the child tables
            ' below are still loaded for the same id.
            If obj_Dt.Rows.Count > 0 Then
                ' Each nullable column is tested before assignment because a DBNull cannot be
                ' converted to the control's text or value.
                If obj_Dt.Rows(0).IsNull("empName") Then
                    txtEmpName.Text = ""
                    lblEmp.Text = ""
                Else

                    txtEmpName.Text = obj_Dt.Rows(0).Item("empName")
                    ' The label is shortened only for names over 20 characters, and then to the
                    ' first 15 plus "...". For example, a 24-character name shows as 15 characters
                    ' and "...", 18 in all, while a 20-character name is shown whole.
                    If txtEmpName.Text.Length > 20 Then
                        lblEmp.Text = Mid$(obj_Dt.Rows(0).Item("empName"), 1, 15)
                        lblEmp.Text = lblEmp.Text & "..."
                    Else
                        lblEmp.Text = obj_Dt.Rows(0).Item("empName")
                    End If

                End If

                If obj_Dt.Rows(0).IsNull("empAddress") Then
                    txtEmpAddress.Text = ""
                Else
                    txtEmpAddress.Text = obj_Dt.Rows(0).Item("empAddress")
                End If

                If obj_Dt.Rows(0).IsNull("empMobileNo") Then
                    txtEmpMobileNo.Text = ""
                Else
                    txtEmpMobileNo.Text = obj_Dt.Rows(0).Item("empMobileNo")
                End If

                If obj_Dt.Rows(0).IsNull("empEmail") Then
                    txtEmpEMail.Text = ""
                Else
                    txtEmpEMail.Text = obj_Dt.Rows(0).Item("empEmail")
                End If

                If obj_Dt.Rows(0).IsNull("empTelNo") Then
                    txtEmpTelephoneNo.Text = ""
                Else
                    txtEmpTelephoneNo.Text = obj_Dt.Rows(0).Item("empTelNo")
                End If

                If obj_Dt.Rows(0).IsNull("empLoginID") Then
                    txtLogin.Text = ""
                Else
                    txtLogin.Text = obj_Dt.Rows(0).Item("empLoginID")
                End If

                If obj_Dt.Rows(0).IsNull("empPassword") Then
                    txtPassword.Text = ""
                Else
                    txtPassword.Text = obj_Dt.Rows(0).Item("empPassword")
                End If

                If obj_Dt.Rows(0).IsNull("empNotes") Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = obj_Dt.Rows(0).Item("empNotes")
                End If

                ' A DateTimePicker cannot hold a null value, so a missing date is shown as today
                ' with Checked off. Checked therefore carries whether a date is stored.
                If IsDBNull(obj_Dt.Rows(0).Item("empJoinDate")) Then
                    dtpJoinDate.Value = Today
                    dtpJoinDate.Checked = False
                Else
                    dtpJoinDate.Value = obj_Dt.Rows(0).Item("empJoinDate")
                    dtpJoinDate.Checked = True
                End If

                ' The effective date has no Checked handling, so a missing date and today's date
                ' look the same in this control.
                If IsDBNull(obj_Dt.Rows(0).Item("empLeaveEffectiveDate")) Then
                    dtpEffectiveDate.Value = Today

                Else
                    dtpEffectiveDate.Value = obj_Dt.Rows(0).Item("empLeaveEffectiveDate")

                End If

                ' The Checked state set here decides at the end of this method whether a leaving
                ' reason can be chosen.
                If IsDBNull(obj_Dt.Rows(0).Item("empLeaveDate")) Then
                    dtpLeaveDate.Value = Today
                    dtpLeaveDate.Checked = False
                Else
                    dtpLeaveDate.Value = obj_Dt.Rows(0).Item("empLeaveDate")
                    dtpLeaveDate.Checked = True
                End If

                If obj_Dt.Rows(0).IsNull("empDesig_usrcID") Then
                    ' 0 is used as the value for no stored designation; the same convention
                    ' applies to profile, leaving reason, manager and holiday list.
                    cboDesignation.SelectedValue = 0
                Else
                    cboDesignation.SelectedValue = obj_Dt.Rows(0).Item("empDesig_usrcID")
                End If

                If obj_Dt.Rows(0).IsNull("profID") Then
                    cboProfile.SelectedValue = 0
                Else
                    cboProfile.SelectedValue = obj_Dt.Rows(0).Item("profID")
                End If

                If obj_Dt.Rows(0).IsNull("empLeaveReason_usrcID") Then
                    cboLeavingReason.SelectedValue = 0
                Else
                    cboLeavingReason.SelectedValue = obj_Dt.Rows(0).Item("empLeaveReason_usrcID")
                End If

                If obj_Dt.Rows(0).IsNull("empCostPerHr") Then
                    ' A missing cost is shown as 0 rather than blank, unlike the text fields
                    ' above; the overtime cost below does the same.
                    txtCost.Text = 0
                Else
                    txtCost.Text = obj_Dt.Rows(0).Item("empCostPerHr")
                End If

                If obj_Dt.Rows(0).IsNull("empOTCostPerHr") Then
                    txtOTCPH.Text = 0
                Else
                    txtOTCPH.Text = obj_Dt.Rows(0).Item("empOTCostPerHr")
                End If

                If obj_Dt.Rows(0).IsNull("empLOB") Then
                    txtLOB.Text = ""
                Else
                    txtLOB.Text = obj_Dt.Rows(0).Item("empLOB")
                End If

                If obj_Dt.Rows(0).IsNull("empLOC") Then
                    txtLOC.Text = ""
                Else
                    txtLOC.Text = obj_Dt.Rows(0).Item("empLOC")
                End If

                If obj_Dt.Rows(0).IsNull("empCC") Then
                    txtCC.Text = ""
                Else
                    txtCC.Text = obj_Dt.Rows(0).Item("empCC")
                End If

                If obj_Dt.Rows(0).IsNull("empReportingMngr_empID") Then
                    cboReportingManager.SelectedValue = 0
                Else
                    ' A stored manager who is not in the manager list for this mode cannot be
                    ' matched by value.
                    cboReportingManager.SelectedValue = obj_Dt.Rows(0).Item("empReportingMngr_empID")
                End If

                If obj_Dt.Rows(0).IsNull("empBaseHrs") Then
                    txtBaseHrs.Text = ""
                Else
                    txtBaseHrs.Text = obj_Dt.Rows(0).Item("empBaseHrs")
                End If

                If obj_Dt.Rows(0).IsNull("empBackdtEntryDays") Then
                    txtBDED.Text = ""
                Else
                    txtBDED.Text = obj_Dt.Rows(0).Item("empBackdtEntryDays")
                End If

                If obj_Dt.Rows(0).IsNull("hlID") Then
                    cboHldLst.SelectedValue = 0
                Else
                    cboHldLst.SelectedValue = obj_Dt.Rows(0).Item("hlID")
                End If

                ' A null active flag is shown as inactive; otherwise the stored value is converted
                ' to Boolean for Checked.
                If obj_Dt.Rows(0).IsNull("empIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = obj_Dt.Rows(0).Item("empIsActive")
                End If

            End If

            '-- Retreiving EmployeeProject Table Values
            ls_SQL = " SELECT EmployeeProject.epId, EmployeeProject.empId,EmployeeProject.pmId,Project.PMName " & _
                     " FROM EmployeeProject LEFT JOIN Project ON  EmployeeProject.pmId = Project.PMID  " & _
                     " WHERE EmployeeProject.empId = " & wl_EmpID

            ' This overload fills the form-level odt_Project, and btnEmpProAdd_Click hands that
            ' table to the project dialog.
            clsDataStore.Access.FillStatement(ls_SQL, odt_Project)

            '-- Retreiving EmployeeTask Table Values
            ls_SQL = " SELECT EmployeeTask.etId, EmployeeTask.empId,EmployeeTask.tsId,Task.tsName " & _
                     " FROM EmployeeTask LEFT JOIN Task ON  EmployeeTask.tsId = Task.tsID  " & _
                     " WHERE EmployeeTask.empId = " & wl_EmpID

            ' The task rows go into odt_Task, which btnEmpTkAdd_Click passes to the task dialog.
            clsDataStore.Access.FillStatement(ls_SQL, odt_Task)

            '-- Retreiving AdhocProjectEmployee Table Values
            ls_SQL = "SELECT AdhocProjectEmployee.apeID as AhProID, " & _
                     "AdhocProjectEmployee.empID as AhPrReportingTo_EmpID, " & _
                     "AdhocProjectEmployee.PMID, Project.PMName " & _
                     "FROM AdhocProjectEmployee LEFT JOIN Project ON AdhocProjectEmployee.PMID = Project.PMID " & _
                     "WHERE (((AdhocProjectEmployee.empID)=" & wl_EmpID & "))"

            clsDataStore.Access.FillStatement(ls_SQL, odt_AhcPro)

            ' This query filters on the reporting-manager column, not on empID. It therefore lists
            ' the employees who report ad hoc to the selected employee, with their names joined
            ' from Employee.
            ls_SQL = "SELECT AdhocEmployee.ateID as AhEmpID, AdhocEmployee.ateReportingMngr_EmpID as AhEpReportingTo_EmpID, " & _
                     "AdhocEmployee.empID, Employee.empName " & _
                     "FROM AdhocEmployee LEFT JOIN Employee ON AdhocEmployee.empID = Employee.empID " & _
                     "WHERE (((AdhocEmployee.ateReportingMngr_EmpID)=" & wl_EmpID & "))"

            clsDataStore.Access.FillStatement(ls_SQL, odt_AhcEmp)

            '-- Retreive EmployeeLeave
            ls_SQL = "SELECT elvID,EmployeeLeave.lvID,lvName,elvDays " & _
                     "FROM EmployeeLeave LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID " & _
                     "WHERE empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, odt_EmpLeave)

            '-- Retreive Project Of 

            ls_SQL = "SELECT PMID,PMName " & _
                     "FROM Project WHERE EmpID = " & wl_EmpID
            clsDataStore.Access.FillStatement(ls_SQL, odt_PMOf)
            grdPMOf.DataSource = odt_PMOf

            '-- Check for Max no of user can enter in a system

            If lg_LicenseType <> 0 Then
                ' The license check runs only when lg_LicenseType is nonzero; otherwise wb_Flag
                ' keeps its previous value. The query counts the active employees.
                ls_SQL = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                ll_UserADO = clsDataStore.Access.GetSingleValue(ls_SQL)

                ll_MaxUser = og_License.NoOfUsers
                ' wb_Flag is False only when the active count equals NoOfUsers exactly and the
                ' shown employee is inactive. For example, with a limit of 10, 10 active employees
                ' and an inactive one selected, it is False; with 9 active, it is True.
                If ll_UserADO = ll_MaxUser And chkIsActive.Checked = False Then
                    wb_Flag = False

                Else
                    wb_Flag = True
                End If
            End If

            ' In modes 11 and 49 the profile cannot be changed.
            Select Case wl_ModID
                Case Is = 11, 49
                    cboProfile.Enabled = False
            End Select

            txtEmpName.Focus()
            txtEmpName.SelectAll()

            ' A leaving reason can be edited only while a leave date is set. Otherwise its
            ' selection is cleared, so a record with no leave date shows no reason.
            If dtpLeaveDate.Checked = True Then

                cboLeavingReason.Enabled = True
            Else
                cboLeavingReason.Enabled = False
                If cboLeavingReason.Items.Count > 0 Then cboLeavingReason.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The order matters: rights are checked first, the lookups and grid are filled, then
    ''' wp_DataTable runs, then table styles are applied. An exception stops the remaining steps.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_CheckRightsOnLoad()
            wp_Fill()

            wp_DataTable()

            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' On a cell click, the form is cleared and rights are rechecked. The employee id is then taken
    ''' from column 0 of the clicked row, the record is loaded, and the styles are reapplied.
    ''' </summary>
    Private Sub grdEmployee_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployee.CellClick

        Try

            ' An empty grid has no row to read, so nothing is loaded.
            If grdEmployee.RowCount = 0 Then Exit Sub

            wp_Clear()
            wp_CheckRightsOnGridClick()
            ' CInt requires column 0 to hold a numeric empID, which every grid query in wp_Fill
            ' puts first.
            wl_EmpID = CInt(grdEmployee(0, grdEmployee.CurrentRow.Index).Value)
            wp_Retrieve()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Save chooses between add and edit by whether wl_EmpID is 0, and this handler does not set
    ''' wl_EmpID itself. Clearing the grid selection leaves no row highlighted for the new entry.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()

            grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written unless wf_Isvalid returns True. A zero wl_EmpID means a new employee; any
    ''' other value edits that employee.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = True Then

                If wl_EmpID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                ' Table styles are reapplied after a save, as they are after each retrieve.
                wp_AddTableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Any exception from the delete is reported here instead of ending the handler.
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

    ''' <summary>
    ''' Opens the project dialog with StaticID 0, gives it the form-level odt_Project and the
    ''' current mode, and waits until it closes.
    ''' </summary>
    Private Sub btnEmpProAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpProAdd.Click

        Dim lfrm_EmpPro As New frmEmpProject
        Try
            lfrm_EmpPro.StaticID = 0
            lfrm_EmpPro.Project = odt_Project
            lfrm_EmpPro.ModID = wl_ModID
            lfrm_EmpPro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here,
            ' whether or not an error occurred.
            lfrm_EmpPro.Dispose()
            lfrm_EmpPro = Nothing
        End Try

    End Sub

    Private Sub btnEmpProDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpProDelete.Click

        Try
            wp_DeletePro()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The task dialog gets odt_Task and StaticID 0 but not the mode.
    ''' </summary>
    Private Sub btnEmpTkAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpTkAdd.Click

        Dim lfrm_EmpTask As New frmEmpTask
        Try
            lfrm_EmpTask.StaticID = 0
            lfrm_EmpTask.Task = odt_Task
            lfrm_EmpTask.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_EmpTask.Dispose()
            lfrm_EmpTask = Nothing
        End Try

    End Sub

    Private Sub btnEmpTkDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpTkDelete.Click

        Try
            wp_DeleteTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The ad hoc project dialog works on odt_AhcPro, which wp_Retrieve fills with the aliased
    ''' columns.
    ''' </summary>
    Private Sub btnAdProAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdProAdd.Click

        Dim lfrm_AhcPro As New frmAdhProject
        Try
            lfrm_AhcPro.StaticID = 0
            lfrm_AhcPro.Project = odt_AhcPro
            lfrm_AhcPro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_AhcPro.Dispose()
            lfrm_AhcPro = Nothing
        End Try

    End Sub

    Private Sub btnAdProDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdProDelete.Click
        Try
            wp_DeleteAhcProject()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The ad hoc employee dialog works on odt_AhcEmp, which holds the employees reporting ad hoc
    ''' to the selected employee.
    ''' </summary>
    Private Sub btnAdEmpAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdEmpAdd.Click
        Dim lfrm_AhcEmp As New frmAdhEmployee
        Try
            lfrm_AhcEmp.StaticID = 0
            lfrm_AhcEmp.Employee = odt_AhcEmp
            lfrm_AhcEmp.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lfrm_AhcEmp.Dispose()
            lfrm_AhcEmp = Nothing
        End Try
    End Sub

    Private Sub btnAdEmpDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdEmpDelete.Click

        Try
            wp_DeleteAhcEmployee()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the shared reference to this form as it closes; the parameter button below uses the
    ''' same IsNothing pattern for objfrmParameter.
    ''' </summary>
    Private Sub frmEmployee_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            objfrmEmployee = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The search criteria and the grid refresh are handled inside wp_Search.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the full employee grid through wp_FillGridEmployee.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridEmployee()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens at most one parameter form, as an MDI child of ow_Main, or focuses the existing one.
    ''' cboType is set after Show, by which point the form's Load has run, so the designation type
    ''' can be preselected before focus moves to the name box.
    ''' </summary>
    Private Sub btnEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployee.Click
        Try
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                objfrmParameter.Show()

                objfrmParameter.cboType.SelectedValue = eUserParent.Designation
                objfrmParameter.txtParaName.Focus()
            Else
                objfrmParameter.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
