'frmWork: works of the projects (Work table)
'Project Manager > Master > Work (LoadWork 10: works of own projects) and Organization > Master > Work (14: all)
Public Class frmWork

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' Zero means no row is selected, so Save inserts; otherwise the WMID of the clicked row.
    ''' </summary>
    Private wl_WorkID As Long
    ''' <summary>
    ''' Module id the caller opened the screen with (eModules). 10 limits it to the projects the
    ''' signed-in employee manages; any other value shows all works and projects.
    ''' </summary>
    Private wl_ModID As Long
    ''' <summary>
    ''' Rights flags handed to gp_CheckModuleRights in wp_CheckRightsOnLoad and then read to enable
    ''' the toolbar. wb_Add drives New and Save for a fresh entry, wb_Delete drives Delete.
    ''' </summary>
    Private wb_Add As Boolean
    ''' <summary>
    ''' Read only by wp_CheckRightsOnGridClick, which sets Save from it once a grid row is clicked;
    ''' wp_Clear puts Save back under wb_Add.
    ''' </summary>
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean

#End Region

    ''' <summary>
    ''' Set this before the form loads. frmWork_Load calls wp_CheckRightsOnLoad and wp_Fill, and
    ''' both branch on wl_ModID.
    ''' </summary>
    Public Property LoadWork() As Int64
        Set(ByVal Value As Int64)
            wl_ModID = Value
        End Set
        Get
            LoadWork = wl_ModID
        End Get
    End Property

#Region " Interface Procedures "

    ''' <summary>
    ''' Runs every check rather than stopping at the first failure, so each bad control gets its
    ''' error icon. Each failing check also calls Focus, so the last failure wins: work name over
    ''' project over end date.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True

            ' Only the date parts are compared, so an end date on the same day as the start
            ' passes. Start on the 10th with end on the 9th fails. An unchecked end date is never
            ' compared.
            If dtpEndDate.Checked And dtpEndDate.Value.Date < dtpStartDate.Value.Date Then
                wf_IsValid = False
                epWork.SetError(dtpEndDate, "End Date cannot be less than Start Date")
                dtpEndDate.Focus()
            Else
                epWork.SetError(dtpEndDate, "")
            End If

            If IsNothing(cboProject.SelectedValue) Then
                wf_IsValid = False
                epWork.SetError(cboProject, "Please select the Project")
                cboProject.Focus()
            Else
                epWork.SetError(cboProject, "")
            End If

            If Trim(txtWorkName.Text) = "" Then
                wf_IsValid = False
                epWork.SetError(txtWorkName, "Please enter Work Name")
                txtWorkName.Focus()
            ElseIf Not IsNothing(cboProject.SelectedValue) AndAlso _
                   clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM [Work] WHERE WMName = ? AND PMId = ? AND WMID <> ?", _
                                                      New Object() {Trim(txtWorkName.Text), cboProject.SelectedValue, wl_WorkID}) > 0 Then
                wf_IsValid = False
                epWork.SetError(txtWorkName, "Work Name already exist in this Project")
                txtWorkName.Focus()
            Else
                epWork.SetError(txtWorkName, "")
            End If

        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' Column values in the order of the INSERT and UPDATE below; an unchecked end date and no
    ''' work type are stored as null.
    ''' </summary>
    Private Function wf_Values() As Object()
        ' The order here is binding. The ? placeholders in wp_Add and wp_Edit are positional, so
        ' moving an element writes it into the wrong column.
        Return New Object() {Trim(txtWorkName.Text), cboProject.SelectedValue, Trim(txtDescription.Text), dtpStartDate.Value.Date, _
                             IIf(dtpEndDate.Checked, dtpEndDate.Value.Date, DBNull.Value), Trim(txtNotes.Text), _
                             IIf(IsNothing(cboWorkType.SelectedValue), DBNull.Value, cboWorkType.SelectedValue), chkIsActive.Checked}
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            clsDataStore.Access.InsertStatement("INSERT INTO [Work](WMName,PMId,WMDescription,WMStartDate,WMEndDate,WMNotes,WMType_usrcID,WMIsActive) VALUES (?,?,?,?,?,?,?,?)", _
                                                wf_Values())
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lo_Values As New ArrayList(wf_Values())
        Try
            ' WMID is appended as the ninth value because it fills the WHERE placeholder, which
            ' comes after the eight SET placeholders.
            lo_Values.Add(wl_WorkID)
            clsDataStore.Access.UpdateStatement("UPDATE [Work] SET WMName = ?, PMId = ?, WMDescription = ?, WMStartDate = ?, WMEndDate = ?, WMNotes = ?, WMType_usrcID = ?, WMIsActive = ? WHERE WMID = ?", _
                                                lo_Values.ToArray())
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Try
            ' Zero means no grid row has been picked since the last clear, so there is nothing to
            ' delete.
            If wl_WorkID = 0 Then
                MsgBox("Please select the Work to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Work ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' These counting queries on time sheet details and expenses are passed to
                ' CanDeleteStatements. The Work row is deleted only when that call returns True.
                lco_Collection.Add("SELECT COUNT(1) FROM TimeSheetDetail WHERE WMID = " & wl_WorkID)
                lco_Collection.Add("SELECT COUNT(1) FROM Expense WHERE wmID = " & wl_WorkID)

                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then
                    clsDataStore.Access.DeleteStatement("DELETE FROM [Work] WHERE WMID = ?", New Object() {wl_WorkID})
                    ' Clearing first resets wl_WorkID to zero, so the deleted id cannot be reused
                    ' by a later Save or Delete.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Work cannot be deleted " & vbCrLf & "Work already used in TimeSheet/Expense", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lco_Collection = Nothing
        End Try
    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            ' The column order must match the indexes in wp_AddTableStyles, and WMID must stay
            ' first because grdWork_CellClick reads column 0. The LEFT JOINs keep works that have
            ' no project or no work type.
            ls_SQL = "SELECT [Work].WMID, [Work].WMName, Project.PMName, usrChild.usrcName, [Work].WMStartDate, [Work].WMEndDate, [Work].WMIsActive " & _
                     "FROM ([Work] LEFT JOIN Project ON [Work].PMId = Project.PMID) LEFT JOIN usrChild ON [Work].WMType_usrcID = usrChild.usrcID "
            If wl_ModID = eModules.ProjectManager_Master_Work Then
                ' For the project-manager module, only works whose project belongs to gl_EmpID are
                ' listed. The WHERE on Project.empID also drops works with no matching project.
                ' The project list is limited the same way.
                grdWork.DataSource = clsDataStore.Access.FillStatement(ls_SQL & "WHERE Project.empID = ? ORDER BY [Work].WMName", Nothing, New Object() {gl_EmpID})
                cboProject.DataSource = clsDataStore.Access.FillStatement("SELECT PMID, PMName FROM Project WHERE empID = ? AND PMIsActive = ? ORDER BY PMName", Nothing, _
                                                                         New Object() {gl_EmpID, True})
            Else
                grdWork.DataSource = clsDataStore.Access.FillStatement(ls_SQL & "ORDER BY [Work].WMName")
                ' Only active projects are offered. A work whose project is inactive or not listed
                ' gets no selection in wp_SelectValue when it is retrieved, and then fails
                ' validation until a project is chosen.
                cboProject.DataSource = clsDataStore.Access.FillStatement("SELECT PMID, PMName FROM Project WHERE PMIsActive = ? ORDER BY PMName", Nothing, New Object() {True})
            End If
            wp_AddTableStyles()
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            ' Binding a DataSource selects the first item. Resetting the index to -1 leaves the
            ' project empty, so wf_IsValid forces an explicit choice.
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = -1

            ' Work types are the active usrChild rows whose parent id is eUserParent.WorkType. The
            ' value is passed as a Long for the parameter.
            cboWorkType.DataSource = clsDataStore.Access.FillStatement("SELECT usrcID, usrcName FROM usrChild WHERE usrpID = ? AND usrcIsActive = ? ORDER BY usrcName", Nothing, _
                                                                      New Object() {CLng(eUserParent.WorkType), True})
            cboWorkType.DisplayMember = "usrcName"
            cboWorkType.ValueMember = "usrcID"
            ' As with projects, nothing is preselected. An empty work type is saved as null by
            ' wf_Values.
            If cboWorkType.Items.Count > 0 Then cboWorkType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Dt As DataTable
        Try
            ' Reads the row by wl_WorkID, which grdWork_CellClick sets just before calling this.
            ' No matching row leaves the controls as they were.
            ldt_Dt = clsDataStore.Access.FillStatement("SELECT * FROM [Work] WHERE WMID = ?", Nothing, New Object() {wl_WorkID})
            If ldt_Dt.Rows.Count > 0 Then
                With ldt_Dt.Rows(0)
                    txtWorkName.Text = IIf(.IsNull("WMName"), "", .Item("WMName"))
                    txtDescription.Text = IIf(.IsNull("WMDescription"), "", .Item("WMDescription"))
                    txtNotes.Text = IIf(.IsNull("WMNotes"), "", .Item("WMNotes"))
                    If .IsNull("PMId") Then
                        cboProject.SelectedIndex = -1
                    Else
                        ' Goes through wp_SelectValue rather than setting SelectedValue, so
                        ' numeric type differences between the row and the bound list do not
                        ' prevent a match.
                        wp_SelectValue(cboProject, .Item("PMId"))
                    End If
                    If .IsNull("WMType_usrcID") Then
                        cboWorkType.SelectedIndex = -1
                    Else
                        wp_SelectValue(cboWorkType, .Item("WMType_usrcID"))
                    End If
                    dtpStartDate.Value = IIf(.IsNull("WMStartDate"), Today, .Item("WMStartDate"))
                    ' A null end date is shown as an unchecked picker holding today's date.
                    ' wf_Values then writes it back as null.
                    If .IsNull("WMEndDate") Then
                        dtpEndDate.Value = Today
                        dtpEndDate.Checked = False
                    Else
                        dtpEndDate.Value = .Item("WMEndDate")
                        dtpEndDate.Checked = True
                    End If
                    ' ClsValueParser.BooleanValue converts whatever the WMIsActive column holds
                    ' into the check box state.
                    chkIsActive.Checked = ClsValueParser.BooleanValue(.Item("WMIsActive"))
                End With
            End If
            txtWorkName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Selects the item whose value equals the id read from the database, whatever numeric type
    ''' the list and the row carry; no match leaves nothing selected.
    ''' </summary>
    Private Sub wp_SelectValue(ByVal cbo As ComboBox, ByVal value As Object)
        ' Clearing first means an id with no matching item leaves nothing selected rather than
        ' keeping the previous choice.
        cbo.SelectedIndex = -1
        For li_Index As Integer = 0 To cbo.Items.Count - 1
            ' Both sides go through CLng, so an Integer item value 5 and a Long row value 5
            ' compare equal.
            If CLng(CType(cbo.Items(li_Index), DataRowView)(cbo.ValueMember)) = CLng(value) Then cbo.SelectedIndex = li_Index
        Next
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Zero makes the next Save insert rather than update.
            wl_WorkID = 0
            txtWorkName.Text = ""
            txtDescription.Text = ""
            txtNotes.Text = ""
            cboProject.SelectedIndex = -1
            cboWorkType.SelectedIndex = -1
            dtpStartDate.Value = Today
            dtpEndDate.Value = Today
            dtpEndDate.Checked = False
            ' New works default to active, and the end date defaults to unset.
            chkIsActive.Checked = True
            epWork.SetError(txtWorkName, "")
            epWork.SetError(cboProject, "")
            epWork.SetError(dtpEndDate, "")
            txtWorkName.Focus()
            ' Restores Save to the add right, undoing any change wp_CheckRightsOnGridClick made
            ' while a row was selected.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmWork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied before the grid and combo boxes are filled. Both steps depend on
            ' wl_ModID set through LoadWork.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            ' Removes the grid highlight so no row looks selected while a new entry is typed.
            grdWork.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_IsValid() Then
                ' wl_WorkID picks the path: zero inserts, any other value updates that row.
                If wl_WorkID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Clear()
                ' Refilling rebinds the grid and both combo boxes, so the saved change appears in
                ' the list.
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

    Private Sub grdWork_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWork.CellClick
        Try
            ' Save is switched to the modify right before any row check, even when the click hits
            ' an empty grid.
            wp_CheckRightsOnGridClick()
            If grdWork.RowCount() = 0 Or grdWork.CurrentRow Is Nothing Then Exit Sub
            ' Column 0 is the hidden WMID from the wp_Fill query.
            wl_WorkID = CLng(grdWork(0, grdWork.CurrentRow.Index).Value)
            wp_Retrieve()
            epWork.SetError(txtWorkName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmWork_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The shared ObjectForm reference is cleared only when it points at this instance, so
            ' another open copy is not unregistered.
            If ObjectForm.objfrmWork Is Me Then ObjectForm.objfrmWork = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    Private Sub wp_AddTableStyles()
        Try
            With grdWork
                ' Column indexes follow the SELECT order in wp_Fill, and column 0 holds WMID.
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Work Name"
                .Columns(1).Width = 150
                .Columns(2).HeaderText = "Project"
                .Columns(2).Width = 130
                .Columns(3).HeaderText = "Work Type"
                .Columns(3).Width = 90
                .Columns(4).HeaderText = "Start Date"
                .Columns(4).Width = 70
                .Columns(5).HeaderText = "End Date"
                .Columns(5).Width = 70
                .Columns(6).HeaderText = "Is Active"
                .Columns(6).Width = 50
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A gl_ProfileID of -1 skips the rights lookup, leaving the toolbar items as they
            ' already are.
            If Not gl_ProfileID = -1 Then
                ' The rights module follows the launching module: project-manager rights for 10,
                ' organization rights otherwise.
                If wl_ModID = eModules.ProjectManager_Master_Work Then
                    Call gp_CheckModuleRights(eModules.ProjectManager_Master_Work, wb_Add, wb_Modify, wb_Delete)
                Else
                    Call gp_CheckModuleRights(eModules.Organization_Master_Work, wb_Add, wb_Modify, wb_Delete)
                End If
                ' Toolbar items are addressed by position, so reordering the toolstrip changes
                ' which button each right controls.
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
                ' Once an existing row is loaded, Save becomes an update, so it follows the modify
                ' right instead of the add right.
                TlStrip.Items(2).Enabled = wb_Modify ''Save
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
