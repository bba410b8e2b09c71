'frmLeave: leave types (Leave table), Organization > Master > Leave
Public Class frmLeave

#Region " Declarations "
    Implements IMaster

    ''' <summary>
    ''' Zero means no row is selected, so Save inserts; otherwise the lvID of the clicked row.
    ''' </summary>
    Private wl_LeaveID As Long
    ''' <summary>
    ''' Filled by gp_CheckModuleRights. Save follows wb_Add after load or clear, and wb_Modify after
    ''' a grid click.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean

#End Region

#Region " Interface Procedures "

    ''' <summary>
    ''' The name is required and must be unique. lvID &lt;&gt; ? leaves out the leave being edited,
    ''' so keeping its own name passes; with wl_LeaveID 0, every existing leave counts.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_IsValid = True

            If Trim(txtLeaveName.Text) = "" Then
                wf_IsValid = False
                epLeave.SetError(txtLeaveName, "Please enter Leave Name")
                txtLeaveName.Focus()
            ElseIf clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Leave WHERE lvName = ? AND lvID <> ?", _
                                                      New Object() {Trim(txtLeaveName.Text), wl_LeaveID}) > 0 Then
                wf_IsValid = False
                epLeave.SetError(txtLeaveName, "Leave Name already exist")
                txtLeaveName.Focus()
            Else
                epLeave.SetError(txtLeaveName, "")
            End If

        Catch ex As Exception
            wf_IsValid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            ' A single insert with no transaction. CLng rounds a fractional Decimal from the
            ' up-down to the nearest even whole number, so 2.5 would become 2.
            clsDataStore.Access.InsertStatement("INSERT INTO Leave(lvName,lvNeedsApproval,lvNotes,lvNoOfDays,lvIncludeHoliday,lvIsActive) VALUES (?,?,?,?,?,?)", _
                                                New Object() {Trim(txtLeaveName.Text), chkNeedsApproval.Checked, Trim(txtNotes.Text), CLng(nudNoOfDays.Value), chkIncludeHoliday.Checked, chkIsActive.Checked})
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            ' Rethrowing lets btnSave_Click show the error and skip clearing, so the input stays
            ' on screen.
            Throw
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' Values are bound in the order of the ? markers, with lvID last for the WHERE clause.
            clsDataStore.Access.UpdateStatement("UPDATE Leave SET lvName = ?, lvNeedsApproval = ?, lvNotes = ?, lvNoOfDays = ?, lvIncludeHoliday = ?, lvIsActive = ? WHERE lvID = ?", _
                                                New Object() {Trim(txtLeaveName.Text), chkNeedsApproval.Checked, Trim(txtNotes.Text), CLng(nudNoOfDays.Value), chkIncludeHoliday.Checked, chkIsActive.Checked, wl_LeaveID})
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim lco_Collection As New Collection
        Try
            If wl_LeaveID = 0 Then
                MsgBox("Please select the Leave to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Leave ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                lco_Collection.Add("SELECT COUNT(1) FROM EmployeeLeave WHERE lvID = " & wl_LeaveID)
                ' Leave requests whose rlType_usrcID equals this lvID count as uses that block
                ' deletion.
                lco_Collection.Add("SELECT COUNT(1) FROM RequestLeave WHERE rlType_usrcID = " & wl_LeaveID)
                lco_Collection.Add("SELECT COUNT(1) FROM Timesheet WHERE lvID = " & wl_LeaveID)

                ' The three count queries go to CanDeleteStatements, and the leave is deleted only
                ' when it returns True.
                If clsDataStore.Access.CanDeleteStatements(lco_Collection) Then
                    clsDataStore.Access.DeleteStatement("DELETE FROM Leave WHERE lvID = ?", New Object() {wl_LeaveID})
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Leave cannot be deleted " & vbCrLf & "Leave already used in Employee/Leave Request/TimeSheet", MsgBoxStyle.Critical, "TimeTracker")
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
            ' wp_AddTableStyles and grdLeave_CellClick address these columns by position, so lvID
            ' must stay first.
            grdLeave.DataSource = clsDataStore.Access.FillStatement("SELECT lvID, lvName, lvNoOfDays, lvNeedsApproval, lvIncludeHoliday, lvIsActive FROM Leave ORDER BY lvName")
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Dt As DataTable
        Try
            ldt_Dt = clsDataStore.Access.FillStatement("SELECT * FROM Leave WHERE lvID = ?", Nothing, New Object() {wl_LeaveID})
            If ldt_Dt.Rows.Count > 0 Then
                With ldt_Dt.Rows(0)
                    txtLeaveName.Text = IIf(.IsNull("lvName"), "", .Item("lvName"))
                    txtNotes.Text = IIf(.IsNull("lvNotes"), "", .Item("lvNotes"))
                    ' Assigning a value outside the up-down's Minimum or Maximum throws. The catch
                    ' below then shows the error, and the check boxes that follow keep their old
                    ' state.
                    nudNoOfDays.Value = IIf(.IsNull("lvNoOfDays"), 0, .Item("lvNoOfDays"))
                    chkNeedsApproval.Checked = ClsValueParser.BooleanValue(.Item("lvNeedsApproval"))
                    chkIncludeHoliday.Checked = ClsValueParser.BooleanValue(.Item("lvIncludeHoliday"))
                    chkIsActive.Checked = ClsValueParser.BooleanValue(.Item("lvIsActive"))
                End With
            End If
            txtLeaveName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up a blank new leave, then applies the load rights again so Save follows wb_Add instead
    ''' of wb_Modify.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            wl_LeaveID = 0
            txtLeaveName.Text = ""
            txtNotes.Text = ""
            nudNoOfDays.Value = 0
            chkNeedsApproval.Checked = False
            chkIncludeHoliday.Checked = False
            chkIsActive.Checked = True
            epLeave.SetError(txtLeaveName, "")
            txtLeaveName.Focus()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmLeave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are applied before the grid is filled. wp_Fill already styles the columns.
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
            ' Clearing the selection keeps the grid from showing a row as selected while the form
            ' is in new-leave mode.
            grdLeave.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' An id of 0 inserts; any other id updates the leave that was clicked.
            If wf_IsValid() Then
                If wl_LeaveID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The form is cleared before the grid is refilled, so it ends in new-leave mode
                ' with no row selected.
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

    Private Sub grdLeave_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLeave.CellClick
        Try
            ' Runs before the empty-grid check, so Save switches to wb_Modify even when no row is
            ' loaded.
            wp_CheckRightsOnGridClick()
            If grdLeave.RowCount() = 0 Or grdLeave.CurrentRow Is Nothing Then Exit Sub
            ' The lvID is read from column 0 by position, which relies on the column order of the
            ' query in wp_Fill.
            wl_LeaveID = CLng(grdLeave(0, grdLeave.CurrentRow.Index).Value)
            wp_Retrieve()
            epLeave.SetError(txtLeaveName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmLeave_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the reference held in ObjectForm.objfrmLeave while the form is closing.
            ObjectForm.objfrmLeave = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Grid Style "
    Private Sub wp_AddTableStyles()
        Try
            With grdLeave
                ' These indexes follow the column order of the SELECT in wp_Fill.
                .Columns(0).Visible = False 'Primary Key Hidden
                .Columns(1).HeaderText = "Leave Name"
                .Columns(1).Width = 200
                .Columns(2).HeaderText = "No of Days"
                .Columns(2).Width = 80
                .Columns(3).HeaderText = "Needs Approval"
                .Columns(3).Width = 90
                .Columns(4).HeaderText = "Include Holiday"
                .Columns(4).Width = 90
                .Columns(5).HeaderText = "Is Active"
                .Columns(5).Width = 80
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
                Call gp_CheckModuleRights(eModules.Organization_Master_Leave, wb_Add, wb_Modify, wb_Delete)
                TlStrip.Items(0).Enabled = wb_Add ''New
                ' Save follows wb_Add here because a cleared form inserts.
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
