' Sets up the time-entry dialog. It fills the project and task lists from the database, then shows
' either an existing entry from odt_TimeDet or the time slot selected in o_Day, and hides or shows
' controls by lg_Edition and wb_ReadOnly. The Load handler fixes the call order: setup helpers and
' wp_Fill run first, then wp_Retrieve or the new-entry defaults, then the overtime pre-selection.
' The link handlers share the link table odt_TskLink and the selected link id wl_LnkStcID with the
' rest of the form. The timing menu items set the end time to the start time plus a fixed number
' of minutes.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Infragistics.Win
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Color
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Fill Combos"
    ''' <summary>
    ''' Binds the project and task combos to query results for the current employee. Load calls it
    ''' before wp_Retrieve, which sets the combo text and relies on these items already being
    ''' loaded.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQLString As String
        Try
            'Project Combo
            ls_SQLString = "SELECT Project.PMID, Project.PMName FROM EmployeeProject" & _
                           " LEFT JOIN Project ON EmployeeProject.pmId = Project.PMID " & _
                           " WHERE EmployeeProject.EmpID = " & wl_EmpID & _
                           " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                           "" & _
                           " UNION " & _
                           " SELECT PMID,PMName FROM Project WHERE empID = " & ObjectForm.gl_EmpID & _
                           "" & _
                           " AND PMIsActive = " & ClsValueParser.BooleanValue(True) & _
                           " ORDER BY PMName"

            ' DisplayMember and ValueMember are set after DataSource, so SelectedValue later
            ' returns a PMID while the list shows names.
            cboProject.DataSource = clsDataStore.Access.FillStatement(ls_SQLString)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            ' Binding a non-empty source selects the first item. Resetting to -1 leaves the combo
            ' blank, so no project is chosen until the user or wp_Retrieve picks one.
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = -1
            End If

            'Task Combo
            ls_SQLString = " SELECT Task.tsID, Task.tsName FROM EmployeeTask" & _
                           " LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID " & _
                           " WHERE EmployeeTask.empID=" & wl_EmpID & "" & _
                           " AND tsIsActive = " & ClsValueParser.BooleanValue(True) & _
                           "  ORDER BY tsName Asc"

            cboTask.DataSource = clsDataStore.Access.FillStatement(ls_SQLString)
            cboTask.DisplayMember = "tsName"
            cboTask.ValueMember = "tsID"

            ' This clears the automatic first-item selection, the same as for the project combo.
            If cboTask.Items.Count > 0 Then
                cboTask.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' A failed query shows only a message box. The combos keep whatever they held before,
            ' so a later Retrieve may find no matching text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQLString = Nothing
        End Try

    End Sub
#End Region

#Region "wp_Retrieve"
    ''' <summary>
    ''' Copies the entry whose key is wl_TimeDetID from odt_TimeDet into the time, combo and
    ''' description controls, then loads the link, attachment and FTP lists for it.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim ldr_TimDet As DataRow
            Dim ll_Idx As Long

            ' Rows.Find needs a primary key on odt_TimeDet. If no row has that key, Find returns
            ' Nothing, IndexOf gives -1, and the else branch is skipped.
            ldr_TimDet = odt_TimeDet.Rows.Find(wl_TimeDetID)
            ll_Idx = odt_TimeDet.Rows.IndexOf(ldr_TimDet)

            If ll_Idx = -1 Then
                MsgBox("Their is no Appointment!!!", MsgBoxStyle.Information, "TimeTracker")
            Else

                ' The from and to times are set straight from the row. A null in either column
                ' would throw and land in the catch below.
                dtpFromTime.Value = odt_TimeDet.Rows(CInt(ll_Idx)).Item("FromTime")
                dtpToTime.Value = odt_TimeDet.Rows(CInt(ll_Idx)).Item("ToTime")

                'Project
                If odt_TimeDet.Rows(CInt(ll_Idx)).IsNull("ProjectName") Then
                    ' Each text field is blanked when its column is null. This keeps stale text
                    ' out of the control when the same form instance is refilled.
                    cboProject.Text = ""
                Else
                    cboProject.Text = odt_TimeDet.Rows(CInt(ll_Idx)).Item("ProjectName")
                    ' wp_ShowWorkByProject runs after the project text is set and before the work
                    ' text is assigned below.
                    wp_ShowWorkByProject()
                End If

                'Task 
                If odt_TimeDet.Rows(CInt(ll_Idx)).IsNull("TaskName") Then
                    cboTask.Text = ""
                Else
                    cboTask.Text = odt_TimeDet.Rows(CInt(ll_Idx)).Item("TaskName")
                    ' wp_ShowSubTask runs once the task is known, so the sub-task combo is rebuilt
                    ' for that task.
                    wp_ShowSubTask()
                End If

                'SubTask 
                If odt_TimeDet.Rows(CInt(ll_Idx)).IsNull("subTaskName") Then
                    cboSubTask.Text = ""
                Else
                    ' wp_ShowSubTask is called again here, right before the sub-task text is set.
                    ' The sub-task text is therefore applied to a freshly built list.
                    wp_ShowSubTask()
                    cboSubTask.Text = odt_TimeDet.Rows(CInt(ll_Idx)).Item("SubTaskName")
                End If

                'Work 
                If odt_TimeDet.Rows(CInt(ll_Idx)).IsNull("WorkName") Then
                    cboWork.Text = ""
                Else
                    cboWork.Text = odt_TimeDet.Rows(CInt(ll_Idx)).Item("WorkName")
                End If

                'Description
                If odt_TimeDet.Rows(CInt(ll_Idx)).IsNull("tmdtNotes") Then
                    txtDescription.Text = ""
                Else
                    txtDescription.Text = odt_TimeDet.Rows(CInt(ll_Idx)).Item("tmdtNotes")
                End If

                'LinkTask
                wp_FillLinkTaskWise()

                'AttachmentTask
                wp_FillAttTaskWise()

                wp_FillFTPTskWise()

                ' wp_AddTblStyles comes last, after the link, attachment and FTP lists are filled.
                wp_AddTblStyles()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Builds the form in a fixed order: layout by edition and read-only flag, data setup, the
    ''' existing entry or new-slot times, then overtime and tab pre-selection.
    ''' </summary>
    Private Sub frmTimeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.Icon = My.Resources.GalbetiaLogo

            ' When lg_Edition is 8, the work, task and sub-task rows are hidden. The description
            ' label and box move up into the freed space, four tabs are hidden and the form
            ' shrinks.
            If lg_Edition = 8 Then
                lblWork.Visible = False
                lblTask.Visible = False
                lblSubTask.Visible = False
                cboWork.Visible = False
                cboSubTask.Visible = False
                cboTask.Visible = False
                btnWork.Visible = False
                btnRefreshWork.Visible = False
                btnTask.Visible = False
                btnrefreshTask.Visible = False
                btnSubTask.Visible = False
                btnRefreshSub.Visible = False
                Me.lblDescription.Location = New Point(20, 115)
                Me.txtDescription.Location = New Point(88, 112)
                btnHrs.Visible = False
                Me.utcTimeDetails.VisibleTabs(1).Visible = False
                Me.utcTimeDetails.VisibleTabs(3).Visible = False
                Me.utcTimeDetails.VisibleTabs(2).Visible = False
                Me.utcTimeDetails.VisibleTabs(4).Visible = False
                Me.Size = New System.Drawing.Size(357, 350)
            End If

            ' When wb_ReadOnly is False, every new, save, refresh, add and delete button on the
            ' form and its tabs is hidden.
            If wb_ReadOnly = False Then
                btnNew.Visible = False
                btnSave.Visible = False
                tssNew.Visible = False
                btnHrs.Visible = False
                btnProject.Visible = False
                btnRefreshPRo.Visible = False

                btnWork.Visible = False
                btnRefreshWork.Visible = False
                btnTask.Visible = False
                btnrefreshTask.Visible = False
                btnSubTask.Visible = False
                btnRefreshSub.Visible = False

                btnAddLink.Visible = False
                btnDeleteLink.Visible = False

                btnAddAtt.Visible = False
                btnDelAtt.Visible = False

                btnAddFTP.Visible = False
                btnDeleteFTP.Visible = False

                btnAddOTReason.Visible = False
                btnRefOTRsn.Visible = False

            End If

            ' Both branches call wp_GetTmID, wp_GetBaseHours, wp_Datatable, wp_Fill and
            ' wp_FillcboRsn in that order. The other editions also run the FTP check,
            ' control-edition setup and wp_GetOTID first. All of this must finish before the
            ' retrieve branch below reads the tables and combos.
            If lg_Edition = 8 Then
                wp_GetTmID()
                wp_GetBaseHours()
                wp_Datatable()
                wp_Fill()
                wp_FillcboRsn()
            Else
                wp_IsFTPEnabled()
                wp_SetControlEdition()
                wp_GetTmID()
                wp_GetBaseHours()
                wp_GetOTID()
                wp_Datatable()
                wp_Fill()
                wp_FillcboRsn()
            End If

            ' A positive wl_TimeDetID means an existing entry to load. Zero or less means a new
            ' entry whose times come from the calendar selection.
            If wl_TimeDetID > 0 Then
                wp_Retrieve()
            Else
                wp_AddTblStyles()
                ' A new entry takes its start and end from the selected time-slot range in o_Day.
                dtpFromTime.Value = o_Day.SelectedTimeSlotRange.StartDateTime
                dtpToTime.Value = o_Day.SelectedTimeSlotRange.EndDateTime
                Dim ldt_Date As DateTime
                ' The end time is moved forward one minute unless it reads 11:59 PM. For example,
                ' an end of 9:29 becomes 9:30, but 11:59 PM stays the same so the entry does not
                ' roll into the next day.
                ldt_Date = FormatDateTime(dtpToTime.Value, DateFormat.ShortTime)
                If ldt_Date <> "11:59:00 PM" Then
                    dtpToTime.Value = dtpToTime.Value.AddMinutes(1)
                End If

            End If

            ' This fills project, work, task and sub-task from an odt_OTTemp row. The row index is
            ' one less than the row count of odt_OTTmp.
            If lg_Edition = 8 Then
                If odt_OTTemp.Rows.Count > 0 Then
                    Dim ll_RowCnt As Long = odt_OTTmp.Rows.Count - 1
                    cboProject.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("ProjectID")
                    cboWork.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("WorkID")
                    cboTask.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("TaskID")
                    ' wp_ShowSubTask runs between the task and sub-task assignments, so the
                    ' sub-task value can match an item in the rebuilt list.
                    wp_ShowSubTask()
                    cboSubTask.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("subtaskID")

                End If
            Else
                ' Overtime details are retrieved only when wd_OTHrs is positive.
                If wd_OTHrs > 0 Then
                    wp_RetOTDetails()
                End If


                ' This inner Try shows its own message, so a failure in tab selection or overtime
                ' pre-selection does not reach the outer handler.
                Try
                    ' When wb_OpAtt is set, each enabled feature selects its tab in turn. If
                    ' several are enabled, the last one selected wins: Link over Attachment over
                    ' FTP.
                    If wb_OpAtt Then
                        If FTPEnable Then
                            utcTimeDetails.Tabs("FTP").Selected = True
                        End If
                        If DMSEnable Then
                            utcTimeDetails.Tabs("Attachment").Selected = True
                        End If

                        If LinkEnable Then
                            utcTimeDetails.Tabs("Link").Selected = True
                        End If
                    End If

                    ' This is the same pre-selection as for edition 8. It also enables the
                    ' overtime reason and description, and switches to the OT tab, which overrides
                    ' any tab chosen above. The label then shows wd_OTHrs.
                    If odt_OTTemp.Rows.Count > 0 Then
                        Dim ll_RowCnt As Long = odt_OTTmp.Rows.Count - 1
                        cboProject.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("ProjectID")
                        cboWork.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("WorkID")
                        cboTask.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("TaskID")
                        wp_ShowSubTask()
                        cboSubTask.SelectedValue = odt_OTTemp.Rows(CInt(ll_RowCnt))("subtaskID")
                        cboOTReason.Enabled = True
                        txtOTDescription.Enabled = True
                        utcTimeDetails.Tabs("OT").Selected = True
                        lblOtHrs.Text = "OT hrs : " & wd_OTHrs
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
                End Try

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Only a committed user choice rebuilds the sub-task list. Setting cboTask in code does not
    ''' raise this event, which is why the code elsewhere calls wp_ShowSubTask directly.
    ''' </summary>
    Private Sub cboTask_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTask.SelectionChangeCommitted

        Try
            wp_ShowSubTask()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub


    ''' <summary>
    ''' Clears the shared ObjectForm.objfrmTimeDetails reference so it no longer points at this
    ''' closing form.
    ''' </summary>
    Private Sub frmTimeDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmTimeDetails = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region


#Region "Link Tab"

#Region "btnView Click"
    ''' <summary>
    ''' Opens the selected link only when the grid has rows and wl_LnkStcID holds a positive id.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If grdTaskLink.Rows.Count > 0 Then
                If wl_LnkStcID > 0 Then
                    wp_ViewFile()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' The cursor is reset after the Try block, so it returns to the arrow even after an error
        ' message.
        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

#Region "Add Link"
    ''' <summary>
    ''' Opens the link dialog modally with StaticID 0 and hands it odt_TskLink through LinkDetail.
    ''' </summary>
    Private Sub btnAddLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        Dim objfrmLink As frmLinkTimesheetDetail

        Me.Cursor = Cursors.WaitCursor

        Try
            objfrmLink = New frmLinkTimesheetDetail
            objfrmLink.StaticID = 0
            objfrmLink.LinkDetail = odt_TskLink
            objfrmLink.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

#Region "Delete Link"
    ''' <summary>
    ''' Marks the selected link as deleted instead of removing its row, so the row stays in
    ''' odt_TskLink with IsDeleted set to True.
    ''' </summary>
    Private Sub btnDeleteLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        Dim ll_LinkID As Long

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Exit Try jumps past End Try, so the cursor reset below still runs after the warning.
            If wl_LnkStcID = 0 Or grdTaskLink.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Try
            End If

            ' The key comes from the grid's current row, not from wl_LnkStcID. Rows.Find needs a
            ' primary key on odt_TskLink, and a missing key makes Find return Nothing, which
            ' throws into the catch.
            ll_LinkID = grdTaskLink.CurrentRow.Cells("TskLnkStaticID").Value
            odt_TskLink.Rows.Find(ll_LinkID).Item("IsDeleted") = True
            ' Zeroing the selected id means another delete or view needs a new selection first.
            wl_LnkStcID = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region


#End Region


#Region " Timings "

#Region "30Min"
    ''' <summary>
    ''' Each timing item keeps the start time and sets the end to the start plus a fixed number of
    ''' minutes. Half-hour steps run from 30 to 510.
    ''' </summary>
    Private Sub tsmi30Min_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi30Min.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' From a 9:15 start, the end becomes 9:45.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(30)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "1 Hours"
    Private Sub tsmi1Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi1Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            dtpToTime.Value = dtpFromTime.Value.AddMinutes(60)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "1 Hours 30 Mins"
    Private Sub tsmi1Hr30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi1Hr30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' 90 minutes: a 10:00 start ends at 11:30.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(90)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "2 Hrs"
    Private Sub tsmi2Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi2Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(120)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "2 Hrs 30 Mins"
    Private Sub tsmi2Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi2Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' 150 minutes: a 9:15 start ends at 11:45.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(150)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "3 Hrs"
    Private Sub tsmi3Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi3Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(180)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "3 Hrs 30 Mins"
    Private Sub tsmi3Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi3Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(210)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "4 Hrs"
    Private Sub tsmi4Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi4Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' AddMinutes carries past midnight, so a 10:00 PM start with 240 minutes ends at 2:00
            ' AM the next day.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(240)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "4 Hrs 30 Mins"
    Private Sub tsmi4Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi4Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(270)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "5 Hrs"
    Private Sub tsmi5Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi5Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(300)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "5 Hrs 30 Mins"
    Private Sub tsmi5Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi5Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(330)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "6 Hrs"
    Private Sub tsmi6Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi6Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(360)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "6 Hrs 30 Min"
    Private Sub tsmi6Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi6Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' 390 minutes is 6 hours 30 minutes, so an 8:00 start ends at 14:30.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(390)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "7 Hrs"
    Private Sub tsmi7Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi7Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(420)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "7 Hrs 30 Mins"
    Private Sub tsmi7Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi7Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(450)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "8 Hrs"
    Private Sub tsmi8Hrs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi8Hrs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(480)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "8 Hrs 30 Mins"
    Private Sub tsmi8Hrs30Mins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi8Hrs30Mins.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' 510 minutes is 8 hours 30 minutes, so an 8:30 start ends at 17:00.
            dtpToTime.Value = dtpFromTime.Value.AddMinutes(510)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#End Region

End Class
