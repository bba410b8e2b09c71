Imports System.ComponentModel
Imports Infragistics

'frmSubtask
Public Class frmSubTask

#Region " Declarations "
    Implements TimeTracker.IMaster

    ''' <summary>
    ''' Primary key of the sub task loaded into the editor, read from the grid's hidden first column
    ''' on a row click. A value of 0 (what Nothing becomes for a Long) means nothing is loaded:
    ''' btnSave_Click then inserts instead of updating, and wp_Delete refuses to run.
    ''' </summary>
    Private wl_SubTaskID As Long
    ''' <summary>
    ''' The three rights flags are passed to gp_CheckModuleRights in wp_CheckRightsOnLoad and then
    ''' read to enable or disable toolbar items there and in wp_CheckRightsOnGridClick.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' wp_Add and wp_Edit catch their own exceptions, so this flag is how btnSave_Click learns that
    ''' a save failed. It is reset to False before each save and set to True in their Catch blocks.
    ''' </summary>
    Private wb_SaveFailed As Boolean

#End Region

#Region " Interface Procedures "

    ''Validate Entries
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid


        Try

            ' Both checks always run, so the user sees an error icon on every empty field at once.
            ' When both fail, focus ends on txtSubTask because that check runs last.
            wf_IsValid = True

            If IsNothing(cboTask.SelectedValue) Then
                wf_IsValid = False
                epSubTask.SetError(cboTask, "Please select the Task")
                cboTask.Focus()
            Else
                epSubTask.SetError(cboTask, "")
            End If

            ' Trim makes a name made only of spaces count as empty.
            If Trim(txtSubTask.Text) = "" Then
                wf_IsValid = False
                epSubTask.SetError(txtSubTask, "Please enter Sub Task Name")
                txtSubTask.Focus()
            Else
                epSubTask.SetError(txtSubTask, "")
            End If

            ' Returns early so the final assignment to True below cannot overwrite a failed check.
            If wf_IsValid = False Then
                wf_IsValid = False
                Exit Function
            End If


            wf_IsValid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Function

    ''Add records
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ls_SubTaskName As String
        Dim ls_sub_TaskDesc As String
        Dim ls_SQL As String
        Dim ls_Task As String
        Dim ls_Note As String
        Try
            ' With no task selected the row is written with tsID 0. wf_IsValid normally blocks
            ' this path, since it demands a selection before btnSave_Click calls here.
            If cboTask.SelectedValue = Nothing Then ''Saving Subtask as Missing Task = 0
                ls_Task = 0
            Else
                ls_Task = cboTask.SelectedValue

            End If

            If Trim(txtSubTask.Text) = "" Then
                ls_SubTaskName = ""
            Else
                ' Single quotes are doubled because the value is placed inside a quoted SQL
                ' literal, e.g. a name of O'Neil is written as O''Neil.
                ls_SubTaskName = Trim(txtSubTask.Text.Replace("'", "''"))
            End If

            If Trim(txtDescription.Text) = "" Then
                ls_sub_TaskDesc = ""
            Else
                ls_sub_TaskDesc = Trim(txtDescription.Text.Replace("'", "''"))
            End If

            If Trim(txtNote.Text) = "" Then
                ls_Note = ""
            Else
                ls_Note = Trim(txtNote.Text.Replace("'", "''"))
            End If


            ' Every value, including tsID and the active flag, goes in as a quoted literal. The
            ' CheckState enum concatenates as its number, so Checked writes '1' and Unchecked
            ' writes '0'.
            ls_SQL = "INSERT INTO SubTask(tsID,stsName,stsDescription,stsNotes,stsIsActive) VALUES ('" & ls_Task & "','" & ls_SubTaskName & "','" & ls_sub_TaskDesc & "','" & ls_Note & "','" & chkIsActive.CheckState & "')"
            clsDataStore.Access.InsertStatement(ls_SQL)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' Lets btnSave_Click keep the user's entries on screen instead of clearing them after
            ' an error.
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
            ls_SubTaskName = Nothing
            ls_Task = Nothing
            ls_sub_TaskDesc = Nothing
        End Try

    End Sub

    ''Reset controls
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Setting the Long to Nothing stores 0, so the next Save inserts a new row and Delete
            ' asks for a selection.
            wl_SubTaskID = Nothing
            txtSubTask.Text = ""
            txtDescription.Text = ""
            txtNote.Text = ""
            lblStsk.Text = ""
            ' New sub tasks default to active.
            chkIsActive.CheckState = CheckState.Checked
            ' ResetText plus SelectedIndex -1 leaves the combo with no task, which wf_IsValid then
            ' flags.
            cboTask.ResetText()
            cboTask.SelectedIndex = -1

            ''Clear Errors
            epSubTask.SetError(cboTask, "")
            epSubTask.SetError(txtSubTask, "")

            txtSubTask.Focus()
            ' Restores the toolbar to the load-time rights, undoing any Save enabling done by
            ' wp_CheckRightsOnGridClick after a row click.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''Delete records
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Dim ls_SQL As String
        Try
            ' 0 here means no grid row has been loaded since the last clear.
            If wl_SubTaskID = Nothing Then
                MsgBox("Please select the Sub Task to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Sub Task ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The count query goes to CanDeleteStatements, which decides from it whether
                ' deletion is allowed. Only a True result lets the DELETE run; otherwise the user
                ' is told the sub task is used in a timesheet.
                lco_Collection.Add("SELECT COUNT(1) FROM TimeSheetdetail WHERE stsID = " & wl_SubTaskID, Nothing, Nothing, Nothing)

                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then ''Check for Existence of Sub Task in TimeSheetDetail
                    ls_SQL = "DELETE FROM SubTask WHERE stsID = " & wl_SubTaskID
                    clsDataStore.Access.DeleteStatement(ls_SQL)
                    ' Clearing first resets wl_SubTaskID to 0, so the editor no longer points at
                    ' the deleted row. The refill then drops that row from the grid.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Sub Task cannot be deleted " & vbCrLf & "Sub Task already used in TimeSheet", MsgBoxStyle.Critical, "TimeTracker")
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lco_Collection = Nothing
            ls_SQL = Nothing
        End Try
    End Sub

    ''Edit records
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ls_SubTaskName As String
        Dim ls_SubTaskDesc As String
        Dim ls_SQL As String
        Dim ls_Task As String
        Dim ls_Note As String
        Try
            ' Same rule as in wp_Add: no selected task is saved as tsID 0.
            If cboTask.SelectedValue = Nothing Then ''Editing Missing Task to Subtask
                ls_Task = 0
            Else
                ls_Task = cboTask.SelectedValue

            End If

            If Trim(txtSubTask.Text) = "" Then
                ls_SubTaskName = ""
            Else
                ls_SubTaskName = Trim(txtSubTask.Text.Replace("'", "''"))
            End If

            If Trim(txtDescription.Text) = "" Then
                ls_SubTaskDesc = ""
            Else
                ls_SubTaskDesc = Trim(txtDescription.Text.Replace("'", "''"))
            End If

            If Trim(txtNote.Text) = "" Then
                ls_Note = ""
            Else
                ls_Note = Trim(txtNote.Text.Replace("'", "''"))
            End If

            ' Every editable column is overwritten for the row matching wl_SubTaskID, which is
            ' placed unquoted as a number. btnSave_Click only calls this when that ID is non-zero.
            ls_SQL = "UPDATE SubTask SET tsID = '" & ls_Task & "', stsName ='" & ls_SubTaskName & "',stsDescription = '" & ls_SubTaskDesc & "', stsNotes = '" & ls_Note & "', stsIsActive = '" & chkIsActive.CheckState & "' WHERE stsID = " & wl_SubTaskID
            clsDataStore.Access.UpdateStatement(ls_SQL)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SubTaskName = Nothing
            ls_SubTaskDesc = Nothing
            ls_SQL = Nothing
            ls_Task = Nothing
        End Try
    End Sub


    ''TO Fill the CheckBoxlist,ComboBoxes if any
    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            ' Column order matters. Column 0 (stsID) is hidden by wp_AddTableStyles and read back
            ' by grdSubTask_CellClick. The LEFT JOIN keeps sub tasks whose tsID matches no Task
            ' row, such as the 0 written when no task was chosen; these show an empty task name.
            ls_SQL = "SELECT SubTask.stsID, SubTask.stsName, Task.tsName, SubTask.stsDescription FROM SubTask LEFT JOIN Task ON SubTask.tsID = Task.tsID ORDER BY SubTask.stsID "
            grdSubTask.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()


            ' The editing combo offers only active tasks. ClsValueParser.BooleanValue supplies the
            ' form of True that this query compares tsIsActive against.
            ls_SQL = "SELECT tsID, tsName FROM Task  WHERE " & _
                               "tsIsActive = " & ClsValueParser.BooleanValue(True) & " " & _
                               "ORDER BY tsName ASC"

            cboTask.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboTask.DisplayMember = "tsName"
            cboTask.ValueMember = "tsID"
            ' Binding a data source selects the first item, so the index is reset to leave no task
            ' chosen until the user picks one.
            If cboTask.Items.Count > 0 Then
                cboTask.SelectedIndex = -1
            End If

            ' The search combo lists every task, inactive ones too, so sub tasks under retired
            ' tasks can still be found.
            ls_SQL = "SELECT tsID, tsName FROM Task ORDER BY tsName ASC"

            CboTName_Search.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            CboTName_Search.DisplayMember = "tsName"
            CboTName_Search.ValueMember = "tsID"
            If CboTName_Search.Items.Count > 0 Then
                CboTName_Search.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try

    End Sub

    ''Retrieve the data from database tables to controls
    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_SQL As String
        Dim ldT_Dt As New DataTable
        Try
            ' Loads the single row whose key was taken from the clicked grid row. If no row
            ' matches, the controls keep their previous values.
            ls_SQL = "SELECT * FROM SubTask WHERE stsID = " & wl_SubTaskID

            clsDataStore.Access.FillStatement(ls_SQL, ldT_Dt)

            If ldT_Dt.Rows.Count > 0 Then

                'cboTask
                If ldT_Dt.Rows(0).IsNull("tsID") Then
                    ' A null task maps to 0, the same value wp_Add and wp_Edit write when no task
                    ' is chosen. cboTask lists only active tasks, so an inactive task's id has no
                    ' matching item to show.
                    cboTask.SelectedValue = 0
                Else
                    cboTask.SelectedValue = ldT_Dt.Rows(0).Item("tsID")
                End If
                'txtSubTaskName
                If ldT_Dt.Rows(0).IsNull("stsName") Then
                    txtSubTask.Text = ""
                Else
                    txtSubTask.Text = ldT_Dt.Rows(0).Item("stsName")
                    ' Long names are shortened for the label: over 20 characters shows the first
                    ' 15 plus "...". For example, a 25-character name appears as 18 characters,
                    ' while an 18-character name is shown whole.
                    If txtSubTask.Text.Length > 20 Then
                    lblStsk.Text = Mid(ldT_Dt.Rows(0).Item("stsName"), 1, 15)
                    lblStsk.Text = lblStsk.Text + "..."
                    Else
                        lblStsk.Text = ldT_Dt.Rows(0).Item("stsName")
                    End If
                End If
                'txtDescription
                If ldT_Dt.Rows(0).IsNull("stsDescription") Then
                    txtDescription.Text = ""
                Else
                    txtDescription.Text = ldT_Dt.Rows(0).Item("stsDescription")
                End If
                'txtNote
                If ldT_Dt.Rows(0).IsNull("stsNotes") Then
                    txtNote.Text = ""
                Else
                    txtNote.Text = ldT_Dt.Rows(0).Item("stsNotes")
                End If
                'chkIsActive
                If ldT_Dt.Rows(0).IsNull("stsISActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    ' A non-null stored flag is converted to Boolean to set the check box; a null
                    ' flag is shown unchecked.
                    chkIsActive.Checked = ldT_Dt.Rows(0).Item("stsISActive")
                End If
            End If
            txtSubTask.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldT_Dt = Nothing
            ls_SQL = Nothing
        End Try

    End Sub

#End Region

#Region " Events "

    Private Sub frmSubTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied before the data is filled. wp_Fill already styles the grid, so
            ' the following wp_AddTableStyles call repeats that work.
            wp_CheckRightsOnLoad() ''Add Additional Access rights 
            wp_Fill()
            wp_AddTableStyles() ''Grid Styling
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Clearing the editor and the grid selection together means no row looks loaded while
            ' wl_SubTaskID is 0.
            Call wp_Clear()
            Me.grdSubTask.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_IsValid() Then
                wb_SaveFailed = False
                ' The stored key decides the operation: 0 after wp_Clear means insert, any loaded
                ' ID means update.
                If wl_SubTaskID = Nothing Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Clear and refill happen only on success, so a failed save leaves the entries in
                ' place for correction.
                If Not wb_SaveFailed Then
                    wp_Clear()
                    wp_Fill()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Call wp_Delete()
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

    Private Sub grdSubTask_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSubTask.CellClick
        Try
            ' Toolbar rights are switched to the Modify rule before the row is loaded, since the
            ' user is now editing an existing record.
            wp_CheckRightsOnGridClick()
            If grdSubTask.RowCount() = 0 Then Exit Sub
            ' Column 0 is the hidden stsID from the grid query. CInt reads it as an Integer, which
            ' is then widened into the Long field.
            wl_SubTaskID = CInt(grdSubTask(0, grdSubTask.CurrentRow.Index).Value)

            wp_Retrieve()
            epSubTask.SetError(cboTask, "")
            epSubTask.SetError(txtSubTask, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmSubTask_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared reference so the next request to open this form creates a new
            ' instance, in the same way btnTask_Click manages objfrmTask.
            ObjectForm.objfrmSubTask = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridSubTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTask.Click
        Try
            ' Keeps one task form at a time: it is created as an MDI child of the main window only
            ' when no instance is held, otherwise the existing one is focused.
            If IsNothing(ObjectForm.objfrmTask) Then
                ObjectForm.objfrmTask = New frmTask
                ObjectForm.objfrmTask.MdiParent = TimeTracker.ow_Main
                ObjectForm.objfrmTask.Show()
            Else
                ObjectForm.objfrmTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim ls_SQL As String
        Try
            ' Reloads only the editing combo, so a task just added in the task form can be picked.
            ' The combo is left with nothing selected.
            ls_SQL = "SELECT tsID, tsName FROM Task  WHERE " & _
                                "tsIsActive = " & ClsValueParser.BooleanValue(True) & " " & _
                                "ORDER BY tsName ASC"

            cboTask.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboTask.DisplayMember = "tsName"
            cboTask.ValueMember = "tsID"
            If cboTask.Items.Count > 0 Then
                cboTask.SelectedIndex = -1
            End If
            cboTask.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events - Added Later "
    Private Sub wp_AddTableStyles()
        Try
            With grdSubTask
                ' Indices follow the select list stsID, stsName, tsName, stsDescription, so every
                ' query bound to grdSubTask must return its columns in that order.
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Sub Task Name"
                .Columns(1).Width = 142
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Task Name"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 184
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Search "

    Private Sub wp_Search()
        Dim lc_Cond As New TimeTracker.ClsConditionBuilder
        Dim ls_SQL As String
        Try
            ' Same columns as the grid query in wp_Fill but without ORDER BY, so search results
            ' are not sorted by stsID.
            ls_SQL = " SELECT SubTask.stsID, SubTask.stsName, Task.tsName, SubTask.stsDescription FROM SubTask LEFT JOIN Task ON SubTask.tsID = Task.tsID"

            lc_Cond.BaseQuery = ls_SQL

            ' The name filter matches anywhere in stsName, with quotes doubled as in wp_Add. Each
            ' filter is added only when its search field has a value; with neither set, the base
            ' query returns every sub task.
            If txtsubName_Search.Text <> "" Then
                lc_Cond.Add("stsName", TimeTracker.ClsConditionBuilder.ComparisionOperator.Contains, _
                            TimeTracker.ClsConditionBuilder.DataType.StringType, txtsubName_Search.Text.Replace("'", "''"), Nothing, True)
            End If
            If IsNothing(CboTName_Search.SelectedValue) = False Then
                lc_Cond.Add("Task.tsID", TimeTracker.ClsConditionBuilder.ComparisionOperator.Equals, _
                            TimeTracker.ClsConditionBuilder.DataType.NumericType, _
                            CboTName_Search.SelectedValue, Nothing, True)
            End If

            Call wp_FillSearchData(lc_Cond.GetQuery())

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' ls_SQL has no declared type, so it arrives as Object and is passed on unchanged.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Dim ldt_Table As DataTable
        Try
            ldt_Table = clsDataStore.Access.FillStatement(ls_SQL)
            grdSubTask.DataSource = ldt_Table
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Rights Permission "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips every rights check, so the buttons and toolbar keep their
            ' designer state.
            If Not gl_ProfileID = -1 Then
                Call gp_CheckModuleRights(16, wb_Add, wb_Modify, wb_Delete)


                ' The Task and Refresh buttons follow the enabled state of the main form's task
                ' menu item, so they appear only when that item is enabled.
                If My.Forms.frmMainEnterprise.tsmiTask.Enabled = True Then
                    btnTask.Visible = True
                    btnRefresh.Visible = True
                Else
                    btnTask.Visible = False
                    btnRefresh.Visible = False
                End If


                ''Check for Add
                If wb_Add = False Then
                    TlStrip.Items(0).Enabled = False ''New
                    TlStrip.Items(2).Enabled = False ''Save

                ElseIf wb_Add = True Then
                    TlStrip.Items(0).Enabled = True ''New
                    TlStrip.Items(2).Enabled = True ''Save

                End If

                ''Check>> for Modify has Add or Not.
                If wb_Modify = False And wb_Add = False Then
                    TlStrip.Items(2).Enabled = False

                ElseIf wb_Modify = True And wb_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                ''Check>> for Delete.
                If wb_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf wb_Delete = True Then
                    TlStrip.Items(4).Enabled = True
                End If
              
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' After a row click Save follows only the Modify right. With Add True and Modify False, Save
    ''' is enabled on load but disabled once a row is picked, and wp_Clear turns it back on.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then

                ''Check>> for Modify has Add or Not.
                If wb_Modify = True Then
                    TlStrip.Items(2).Enabled = True

                ElseIf wb_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " Show All "
    ''' <summary>
    ''' Rebinds the grid with the full, unfiltered sub task list, undoing a search. The combos and
    ''' editor contents are left as they are.
    ''' </summary>
    Private Sub wp_FillGridSubTask()
        Dim ls_SQL As String
        Try

            ls_SQL = "SELECT SubTask.stsID, SubTask.stsName, Task.tsName, SubTask.stsDescription FROM SubTask LEFT JOIN Task ON SubTask.tsID = Task.tsID ORDER BY SubTask.stsID "
            grdSubTask.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
