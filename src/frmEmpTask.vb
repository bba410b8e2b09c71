''' <summary>
''' Lets the user tick active tasks in a checked list and appends the ticked ones to an
''' employee-task table that the caller hands in through the Task property. On load, wp_Fill builds
''' the task table with an IsAdded flag and binds it to the list. The ItemCheck handler keeps that
''' flag in step with the ticks. Save runs validation, then wp_Add when StaticID is zero. wp_Add
''' copies each flagged task that is not already in the employee table as a non-deleted row, reports
''' the count and closes. The Closing handler clears the shared ObjectForm reference to this form.
''' </summary>
Public Class frmEmpTask
    Implements IMaster
    ''' <summary>
    ''' Employee-task id. Zero, the Int64 value of Nothing, sends Save down the add path; any other
    ''' value sends it to wp_Edit.
    ''' </summary>
    Dim wl_EmpTskID As Int64
    ''' <summary>
    ''' The caller's table, held by reference, so rows that wp_Add appends show up in the caller's
    ''' own table.
    ''' </summary>
    Dim odt_EmpTask As DataTable
    ''' <summary>
    ''' Task list with tsID, tsName and IsAdded columns, bound to clbEmpTask; row positions match
    ''' list item indexes.
    ''' </summary>
    Dim odt_Task As New DataTable

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = False Then Exit Sub
            ' For example, StaticID 0 runs wp_Add and StaticID 12 runs wp_Edit.
            If wl_EmpTskID = Nothing Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Public Property StaticID() As Long
        Get
            Return wl_EmpTskID
        End Get
        Set(ByVal value As Long)
            wl_EmpTskID = value
        End Set
    End Property

    Public Property Task() As DataTable
        Get
            Return odt_EmpTask
        End Get
        Set(ByVal value As DataTable)
            odt_EmpTask = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim ldr_Task As DataRow
        Dim ldr_Emptask As DataRow
        Dim lbl_Return As Boolean
        Try
            lbl_Return = True
            ' At least one item must be ticked. Otherwise the error provider flags the list, and
            ' passing validation clears that flag.
            If clbEmpTask.CheckedItems.Count = 0 Then
                lbl_Return = False
                Me.epEmpTask.SetError(Me.clbEmpTask, "Please select the items to add")
            Else
                Me.epEmpTask.SetError(Me.clbEmpTask, "")
            End If

            ' For each non-deleted employee-task row, the inner loop looks for a flagged task with
            ' the same tsID. It stops at the first match and does not change lbl_Return.
            For Each ldr_Emptask In odt_EmpTask.Rows
                If ldr_Emptask("IsDeleted") = False Then
                    For Each ldr_Task In odt_Task.Rows
                        If ldr_Task("IsAdded") = True Then
                            If ldr_Emptask("tsID") = ldr_Task("tsID") Then Exit For
                        End If
                    Next
                End If
            Next
            If lbl_Return = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            lbl_Return = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lbl_Return
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim Added As Int64
        Dim odt_EmpTaskTemp As New DataTable
        Dim odr_EmpTask As DataRow
        Dim odr_Task As DataRow
        Dim lbl_New As Boolean = True

        Try
            ' Loops over a copy, so rows appended to odt_EmpTask inside the loop are not seen by
            ' the duplicate check.
            odt_EmpTaskTemp = odt_EmpTask.Copy
            For Each odr_Task In odt_Task.Rows
                ' A task counts as new unless some non-deleted employee row has the same tsID.
                If odt_EmpTaskTemp.Rows.Count > 0 Then
                    For Each odr_EmpTask In odt_EmpTaskTemp.Rows
                        If odr_EmpTask("IsDeleted") = False Then
                            If odr_Task("tsID") = odr_EmpTask("tsID") Then
                                lbl_New = False
                                Exit For
                            Else
                                lbl_New = True
                            End If
                        End If
                    Next
                Else
                    lbl_New = True
                End If
                If lbl_New = True Then
                    ' A new task is added only if it is ticked. Example: the employee table holds
                    ' tsID 5, and tasks 5 and 7 are both ticked. Task 5 is skipped, task 7 is
                    ' appended, and the message reads "1 item(s) added".
                    If odr_Task("IsAdded") = True Then
                        Dim ldr_EmpTask As DataRow = Me.odt_EmpTask.NewRow
                        ldr_EmpTask("tsID") = odr_Task("tsID")
                        ldr_EmpTask("tsName") = odr_Task("tsName")
                        Me.odt_EmpTask.Rows.Add(ldr_EmpTask)
                        Added += 1
                    End If
                End If
            Next
            MsgBox(Added & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
            ' Closing also fires the Closing handler, which clears ObjectForm.objfrmEmpTask.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim lsql As String
        Try
            ' The columns are defined before the fill, so IsAdded exists with a default of False
            ' on every loaded row. This must run only once per instance, because adding the same
            ' column names again throws.
            With odt_Task.Columns.Add
                .ColumnName = "tsID"
                .DataType = GetType(Int64)
                .DefaultValue = 0
            End With
            With odt_Task.Columns.Add
                .ColumnName = "tsName"
                .DataType = GetType(String)
                .DefaultValue = ""
            End With
            With odt_Task.Columns.Add
                .ColumnName = "IsAdded"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            ' Only active tasks are listed, sorted by name, so list index i matches
            ' odt_Task.Rows(i).
            lsql = "SELECT tsID,tsName FROM Task  WHERE tsIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY tsName"
            clsDataStore.Access.FillStatement(lsql, odt_Task)
            clbEmpTask.DataSource = odt_Task
            clbEmpTask.DisplayMember = "tsName"
            clbEmpTask.ValueMember = "tsID"
            ' Sets SelectedIndex to -1 so no item starts out selected. ItemCheck reads
            ' SelectedIndex and does nothing while it is -1.
            If clbEmpTask.Items.Count > 0 Then clbEmpTask.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lsql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmEmpTask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmEmpTask_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmEmpTask = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim lbl_SQL As String
        Try
            ' Unlike wp_Fill, this query has no tsIsActive filter, so the combo box also lists
            ' inactive tasks.
            lbl_SQL = "SELECT tsID,tsName FROM Task ORDER BY tsName"
            cboEmpTask.DataSource = clsDataStore.Access.FillStatement(lbl_SQL)
            cboEmpTask.DisplayMember = "tsName"
            cboEmpTask.ValueMember = "tsID"
            If cboEmpTask.Items.Count > 0 Then cboEmpTask.SelectedIndex = -1
            cboEmpTask.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lbl_SQL = Nothing
        End Try
    End Sub

    Private Sub btnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTask.Click
        Try
            ' Goes ahead only if the user clicks OK. This form closes first, then the task form is
            ' opened as an MDI child of ow_Main, or focused if it already exists.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Close()
            If IsNothing(ObjectForm.objfrmTask) Then
                ObjectForm.objfrmTask = New frmTask()
                ObjectForm.objfrmTask.MdiParent = BasCommon.ow_Main
                ObjectForm.objfrmTask.Show()
            Else
                ObjectForm.objfrmTask.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state is applied, so the current state is the old one.
    ''' Checked means the item is being unticked (IsAdded becomes False), and Unchecked means it is
    ''' being ticked (IsAdded becomes True).
    ''' </summary>
    Private Sub clbEmpTask_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmpTask.ItemCheck
        Dim lil_Index As Int64
        Try
            ' The row is found from the selected index, not from e.Index, so the flag is written
            ' to the row of the currently selected item.
            lil_Index = clbEmpTask.SelectedIndex
            If lil_Index = -1 Then Exit Try
            If clbEmpTask.GetItemCheckState(clbEmpTask.SelectedIndex) = Windows.Forms.CheckState.Checked Then
                odt_Task.Rows(lil_Index)("IsAdded") = False
            ElseIf clbEmpTask.GetItemCheckState(clbEmpTask.SelectedIndex) = Windows.Forms.CheckState.Unchecked Then
                odt_Task.Rows(lil_Index)("IsAdded") = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
