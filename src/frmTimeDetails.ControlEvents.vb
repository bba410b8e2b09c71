' Partial form class holding the control event handlers of the time detail entry form. Its refresh
' buttons rebuild the project, work, task and sub task combo boxes from SQL filtered by the
' employee fields wl_EmpID and gl_EmpID, and they clear each selection so the dependent lists
' (work after project, sub task after task) start empty. Its navigation buttons close this form
' and then open or focus a single shared maintenance form held in ObjectForm as a child of
' ow_Main. Other handlers adjust tabs and layout by edition, keep the FTP table odt_FTP and the
' selected link and attachment IDs in form fields, and report any exception in a critical
' "TimeTracker" message box instead of letting it escape.
Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Function wf_GetDMSPath() As String

        Dim ls_DMSPath As String = ""

        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Return ls_DMSPath

    End Function

    ''' <summary>
    ''' Touches the database only when the calendar's active day equals ws_ForogotTmsDate; on any
    ''' other day the method does nothing.
    ''' </summary>
    Private Sub wp_UpdateForgotTms()

        Dim ls_Date As String

        Try
            ls_Date = o_MonthView.CalendarInfo.ActiveDay.Date
            ' ls_Date holds the calendar day converted to text, so it matches only if
            ' ws_ForogotTmsDate was written in the same date format. When it matches, the
            ' ForgotTimesheetRequest of wl_EmpID for that day gets the gdt_SQLDate stamp.
            If ls_Date = ws_ForogotTmsDate Then
                ' The ? placeholder is bound to the first element of the object array, the active
                ' day as yyyy-MM-dd, while the modified date and the employee ID are written
                ' straight into the SQL text.
                clsDataStore.Access.UpdateStatement( _
                "UPDATE ForgotTimesheetRequest " & _
                " SET ftrModifiedDate = '" & Format(gdt_SQLDate, "yyyy-MM-dd") & "'" & _
                " WHERE empID = " & wl_EmpID & _
                " AND ftrTimesheetDate = ?", New Object() {Format(o_MonthView.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")})

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Me.Close runs first, yet the rest of the handler still executes, so the project form opens
    ''' after this one closes; if a frmProject instance already exists it is only focused and
    ''' LoadProject is not set again.
    ''' </summary>
    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click

        Try
            If MessageBox.Show("This will close the current form?", _
           "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmProject) Then
                    ObjectForm.objfrmProject = New frmProject
                    ObjectForm.objfrmProject.MdiParent = ow_Main
                    ObjectForm.objfrmProject.LoadProject = 13
                    ObjectForm.objfrmProject.Show()
                Else
                    ObjectForm.objfrmProject.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same close-then-open pattern as btnProject_Click; LoadWork is set only when a
    ''' new frmWork is created.
    ''' </summary>
    Private Sub btnWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWork.Click
        Try
            If MessageBox.Show("This will close the current form?", _
           "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmWork) Then
                    ObjectForm.objfrmWork = New frmWork
                    ObjectForm.objfrmWork.MdiParent = ow_Main
                    ObjectForm.objfrmWork.LoadWork = 10
                    ObjectForm.objfrmWork.Show()
                Else
                    ObjectForm.objfrmWork.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern, but frmTask gets no load value before it is shown.
    ''' </summary>
    Private Sub btnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTask.Click
        Try
            If MessageBox.Show("This will close the current form?", _
           "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmTask) Then
                    ObjectForm.objfrmTask = New frmTask
                    ObjectForm.objfrmTask.MdiParent = ow_Main
                    ObjectForm.objfrmTask.Show()
                Else
                    ObjectForm.objfrmTask.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern for the sub task form, with no load value set.
    ''' </summary>
    Private Sub btnSubTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubTask.Click

        Try
            If MessageBox.Show("This will close the current form?", _
           "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmSubTask) Then
                    ObjectForm.objfrmSubTask = New frmSubTask
                    ObjectForm.objfrmSubTask.MdiParent = ow_Main
                    ObjectForm.objfrmSubTask.Show()
                Else
                    ObjectForm.objfrmSubTask.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefreshPRo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPRo.Click
        Dim ls_SQLPro As String

        Try
            ' UNION merges the projects assigned to wl_EmpID through EmployeeProject with the
            ' projects whose own empID is gl_EmpID. A project found by both parts is listed once.
            ' The final ORDER BY sorts the whole combined result.
            ls_SQLPro = "SELECT Project.PMID, Project.PMName" & _
                      " FROM EmployeeProject" & _
                       " LEFT JOIN Project" & _
                       " ON EmployeeProject.pmId = Project.PMID " & _
                       " WHERE EmployeeProject.EmpID = " & wl_EmpID & "" & _
                       " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                       " UNION " & _
                        " SELECT PMID,PMName" & _
                        " FROM Project" & _
                        " WHERE empID = " & gl_EmpID & "" & _
                        " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY PMName"
            ' Binding a non-empty table makes the combo select its first row, so the selection is
            ' cleared below to leave no project picked after a refresh.
            cboProject.DataSource = clsDataStore.Access.FillStatement(ls_SQLPro)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"

            ' The guard skips the reset when the query returned no rows.
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = -1

            cboProject.Focus()
            ' Runs the dependent work step after the project selection was cleared, so the work
            ' list matches an unselected project.
            wp_ShowWorkByProject()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnRefreshWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshWork.Click
        Dim ll_ProjID As Long
        Dim ls_SQLWork As String

        Try
            ' With no project selected SelectedValue is Nothing and the query asks for PMId=0; for
            ' example, with nothing picked the work list shows only work rows whose PMId is 0.
            If cboProject.SelectedValue = Nothing Then
                ll_ProjID = 0
            Else
                ' SelectedValue is converted implicitly to Long, so a value that is not numeric
                ' throws and ends in the message box.
                ll_ProjID = cboProject.SelectedValue
            End If

            ls_SQLWork = " SELECT WMID,WMName" & _
                         " FROM [" & _
                         "Work] " & _
                         " WHERE PMId=" & ll_ProjID & "" & _
                         " AND WMIsActive = " & ClsValueParser.BooleanValue(True) & _
                         " ORDER BY WMName"

            cboWork.DataSource = clsDataStore.Access.FillStatement(ls_SQLWork)
            cboWork.DisplayMember = "WMName"
            cboWork.ValueMember = "WMID"
            If cboWork.Items.Count > 0 Then cboWork.SelectedIndex = -1

            cboWork.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' As with projects, testing tsIsActive in WHERE removes EmployeeTask rows that have no
    ''' matching Task.
    ''' </summary>
    Private Sub btnrefreshTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefreshTask.Click
        Dim ls_SQLTask As String

        Try
            ls_SQLTask = " SELECT Task.tsID, Task.tsName" & _
                        " FROM EmployeeTask" & _
                        " LEFT JOIN Task" & _
                        " ON EmployeeTask.tsID = Task.tsID " & _
                        " WHERE EmployeeTask.empID=" & wl_EmpID & "" & _
                          " AND tsIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY tsName Asc"
            cboTask.DataSource = clsDataStore.Access.FillStatement(ls_SQLTask)
            cboTask.DisplayMember = "tsName"
            cboTask.ValueMember = "tsID"
            If cboTask.Items.Count > 0 Then cboTask.SelectedIndex = -1

            cboTask.Focus()
            ' Called after the task selection is cleared, so the sub task step runs with no task
            ' chosen.
            wp_ShowSubTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnRefreshSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSub.Click

        Dim ls_SQLsubTask As String
        Dim rds_SQLSub As New DataTable

        Try
            ' The text is cleared before the check, so the sub task box is emptied even when no
            ' task is selected.
            cboSubTask.Text = ""
            ' SelectedValue is converted implicitly to Boolean: a tsID of 5 gives True and loads
            ' sub tasks, a tsID of 0 or no selection (Nothing) gives False and skips the query,
            ' and a non-numeric value throws.
            If cboTask.SelectedValue Then
                ls_SQLsubTask = " SELECT stsID,stsName" & _
                                   " FROM SubTask" & _
                                   " WHERE tsID=" & cboTask.SelectedValue & _
                                   " ORDER BY stsName"
                ' This overload fills the passed table rds_SQLSub, whose row count then decides
                ' the label below.
                clsDataStore.Access.FillStatement(ls_SQLsubTask, rds_SQLSub)

                cboSubTask.DataSource = rds_SQLSub
                cboSubTask.DisplayMember = "stsName"
                cboSubTask.ValueMember = "stsID"

                ' A task with no sub tasks shows the plain label and clears any error on
                ' cboSubTask; a task with sub tasks shows the label with an asterisk.
                If rds_SQLSub.Rows.Count = 0 Then
                    lblSubTask.Text = "Sub Task"
                    Me.epTimeDetails.SetError(Me.cboSubTask, "")
                Else
                    lblSubTask.Text = "Sub Task *"
                End If

                If cboSubTask.Items.Count > 0 Then cboSubTask.SelectedIndex = -1


            End If
            ' Focus moves to the sub task box whether or not a task was selected.
            cboSubTask.Focus()
            ls_SQLsubTask = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only when the user changes the selection, so the code
    ''' that clears SelectedIndex elsewhere does not reload the work list through this handler.
    ''' </summary>
    Private Sub cboProject_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProject.SelectionChangeCommitted

        Try
            wp_ShowWorkByProject()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry fields: the four selections are cleared, the work and sub task lists lose
    ''' their data while the project and task lists keep theirs for re-selection, and the sub task
    ''' label and errors go back to their no-sub-task state.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = -1
            If cboWork.Items.Count > 0 Then cboWork.SelectedIndex = -1
            If cboTask.Items.Count > 0 Then cboTask.SelectedIndex = -1
            If cboSubTask.Items.Count > 0 Then cboSubTask.SelectedIndex = -1

            txtDescription.Text = ""

            ' Cleared after the selection resets, so those resets act on the lists while they are
            ' still bound.
            cboSubTask.DataSource = Nothing
            cboWork.DataSource = Nothing

            lblSubTask.Text = "Sub Task"
            Me.epTimeDetails.SetError(Me.cboTask, "")
            Me.epTimeDetails.SetError(Me.cboSubTask, "")
            cboProject.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows tab 1 with LinkEnable, tab 2 with DMSEnable and tab 3 with FTPEnable, then applies the
    ''' lg_Edition layout and mirrors menu permissions onto the shortcut buttons.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Dim ls_Size As Size

        Try
            If LinkEnable Then
                utcTimeDetails.VisibleTabs(1).Visible = True
            Else
                utcTimeDetails.VisibleTabs(1).Visible = False
            End If

            If FTPEnable Then
                utcTimeDetails.VisibleTabs(3).Visible = True
            Else
                utcTimeDetails.VisibleTabs(3).Visible = False
            End If

            If DMSEnable Then
                utcTimeDetails.VisibleTabs(2).Visible = True
            Else
                utcTimeDetails.VisibleTabs(2).Visible = False
            End If

            ' Only edition 6 changes the layout; it hides the project and work controls, moves the
            ' task and sub task rows up into their place and shrinks the form to 346 by 211.
            ' Editions 3, 4 and every other value leave the designer layout as it is.
            Select Case lg_Edition
                Case 6
                    cboProject.Visible = False
                    cboWork.Visible = False
                    btnProject.Visible = False
                    btnRefreshPRo.Visible = False
                    btnWork.Visible = False
                    btnRefreshWork.Visible = False
                    lblProject.Visible = False
                    lblWork.Visible = False

                    cboTask.Location = New Point(83, 121)
                    cboSubTask.Location = New Point(83, 151)

                    btnTask.Location = New Point(281, 120)
                    btnrefreshTask.Location = New Point(308, 120)

                    btnSubTask.Location = New Point(281, 150)
                    btnRefreshSub.Location = New Point(308, 150)

                    lblTask.Location = New Point(15, 124)
                    lblSubTask.Location = New Point(15, 155)

                    ls_Size.Height = 211
                    ls_Size.Width = 346
                    Me.Size = ls_Size
                Case 3

                Case 4

            End Select

            ' Each shortcut button takes the Enabled state of the matching menu item on the
            ' default frmMainEnterprise instance, so a user without access to a menu cannot reach
            ' that form from here; btnAddOTReason follows the parameter menu item.
            If My.Forms.frmMainEnterprise.tsmiMProject.Enabled Then
                btnProject.Enabled = True
            Else
                btnProject.Enabled = False
            End If

            If My.Forms.frmMainEnterprise.tsmiMWork.Enabled Then
                btnWork.Enabled = True
            Else
                btnWork.Enabled = False
            End If

            If My.Forms.frmMainEnterprise.tsmiTask.Enabled Then
                btnTask.Enabled = True
            Else
                btnTask.Enabled = False
            End If

            If My.Forms.frmMainEnterprise.tsmiSubTask.Enabled Then
                btnSubTask.Enabled = True
            Else
                btnSubTask.Enabled = False
            End If

            If My.Forms.frmMainEnterprise.tsmiMParameter.Enabled Then
                btnAddOTReason.Enabled = True
            Else
                btnAddOTReason.Enabled = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is set outside the Try and reset after the Catch, and since every exception
    ''' is caught, the arrow cursor always comes back; the view runs only when the grid has rows.
    ''' </summary>
    Private Sub btnViewFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If grdFTP.RowCount > 0 Then
                wp_ViewFTP()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Opens the detail dialog modally with StaticID 0 and passes it the form's odt_FTP
            ' table.
            Dim lo_Detail As frmFTPTimesheetDetail = New frmFTPTimesheetDetail()

            lo_Detail.StaticID = 0
            lo_Detail.FTPDetail = odt_FTP
            lo_Detail.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Marks the current FTP row as deleted in odt_FTP instead of removing it, so the row stays in
    ''' the table with IsDeleted set.
    ''' </summary>
    Private Sub btnDeleteFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        Dim ll_StcID As Long

        Me.Cursor = Cursors.WaitCursor

        Try
            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
                ' Exit Try skips to the line after End Try, so the cursor is still reset when the
                ' grid is empty.
                Exit Try
            End If

            ll_StcID = grdFTP.CurrentRow.Cells("TskFtpStaticID").Value

            ' Rows.Find needs a primary key on odt_FTP; if no row has ll_StcID (for example ID 42
            ' is not in the table), Find returns Nothing, the indexer throws and the error shows
            ' in the message box.
            odt_FTP.Rows.Find(ll_StcID)("IsDeleted") = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnHrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHrs.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lpPoint As System.Drawing.Point

            lpPoint = New System.Drawing.Point
            lpPoint.X = 2
            lpPoint.Y = 2
            ' Shows the hours context menu 2 pixels right of and below the button's top-left
            ' corner, given in the button's own coordinates.
            cmsHrs.Show(btnHrs, lpPoint)
            lpPoint = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern; cboType is set to the overtime reason type only for a new
    ''' frmParameter and only after Show, so the form's Load event has run first.
    ''' </summary>
    Private Sub btnAddOTReason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOTReason.Click
        Try
            If MessageBox.Show("This will close the current form?", _
           "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.objfrmParameter) Then
                    ObjectForm.objfrmParameter = New frmParameter
                    ObjectForm.objfrmParameter.MdiParent = ow_Main
                    ObjectForm.objfrmParameter.Show()
                    ObjectForm.objfrmParameter.cboType.SelectedValue = eUserParent.OTReason
                Else
                    ObjectForm.objfrmParameter.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the overtime reason list through wp_FillcboRsn, then puts focus on it.
    ''' </summary>
    Private Sub btnRefOTRsn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefOTRsn.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillcboRsn()
            cboOTReason.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Stores the attachment static ID and atmdID of the grid's current row in form fields for
    ''' other methods; because CurrentRow is read instead of e.RowIndex, a header click stores the
    ''' values of the row that was already current.
    ''' </summary>
    Private Sub grdTskAtt_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTskAtt.CellClick
        Try
            If grdTskAtt.RowCount > 0 Then
                wl_AttStcID = grdTskAtt.Item("TskAttStaticID", grdTskAtt.CurrentRow.Index).Value
                wl_AtmdID = grdTskAtt.Item("atmdID", grdTskAtt.CurrentRow.Index).Value
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Only license type 0 runs the count; COUNT(tmDate) counts the non-NULL dates in the whole
    ''' Timesheet table, across all employees, and for any other license type wl_Count keeps its
    ''' previous value.
    ''' </summary>
    Private Sub wp_GetCount()

        Dim ls_Sql As String

        Try
            If lg_LicenseType = 0 Then
                ls_Sql = "SELECT COUNT(tmDate) FROM Timesheet"

                wl_Count = clsDataStore.Access.GetSingleValue(ls_Sql)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Stores the link static ID of the grid's current row in wl_LnkStcID for other methods, taken
    ''' from CurrentRow in the same way as the attachment grid.
    ''' </summary>
    Private Sub grdTaskLink_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTaskLink.CellClick
        Try
            If grdTaskLink.RowCount > 0 Then
                wl_LnkStcID = grdTaskLink.Item("TskLnkStaticID", grdTaskLink.CurrentRow.Index).Value
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
