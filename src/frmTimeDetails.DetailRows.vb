' Fills the sub-task and work pick lists from the database for the chosen task and project, looks
' up the employee's timesheet id and base hours, and adds or edits rows of the in-memory time
' detail table odt_TimeDet. Each added or edited row is also shown as a locked appointment on the
' o_Day calendar. After each add or edit, the per-project and per-task summary tables are rebuilt
' from odt_TimeDet. wp_ShowSubTask stores the chosen task's flag in wb_IncInWrkHrs, and the add
' and edit methods copy that flag into the row, so it should run after the task changes and before
' saving. Every method here catches its own errors and shows them in a message box rather than
' passing them on.
Imports Infragistics.Win.UltraWinSchedule

#Region " Importing Namespaces ... "
#End Region

Partial Public Class frmTimeDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Class Level Variables "

#End Region

#Region "Methods"
    Private Sub wp_ShowSubTask()
        Dim l_SQLStmt As String
        Dim lo_tbSubTask As New DataTable
        Dim ll_TaskID As Long
        ' Rebinds cboSubTask to the active sub-tasks of the selected task and reads two flags for
        ' that task into form-level fields.
        Try
            cboSubTask.Text = ""

            ' With no task selected the id falls back to 0, and every query below still runs with
            ' that id.
            If cboTask.SelectedValue = Nothing Then
                ll_TaskID = 0
            Else
                ll_TaskID = CLng(cboTask.SelectedValue)
            End If

            l_SQLStmt = "SELECT tsIncludeInWrkHrs FROM Task WHERE tsID = " & ll_TaskID
            ' The task's include-in-working-hours flag is later copied into each detail row as
            ' tsIncludeInWrkHrs and used to filter the total hours.
            wb_IncInWrkHrs = clsDataStore.Access.GetSingleValue(l_SQLStmt)

            l_SQLStmt = "SELECT tsFwdCapture FROM Task WHERE tsID = " & ll_TaskID
            wb_FwdCapture = clsDataStore.Access.GetSingleValue(l_SQLStmt)

            l_SQLStmt = " SELECT stsID,stsName FROM SubTask " & _
                        " WHERE tsID=" & ll_TaskID & ""
            ' ClsValueParser.BooleanValue(True) supplies the literal for true that goes into the
            ' SQL text, so only active sub-tasks are listed, sorted by name.
            l_SQLStmt = l_SQLStmt & " AND stsIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY stsName"
            clsDataStore.Access.FillStatement(l_SQLStmt, lo_tbSubTask)
            cboSubTask.DataSource = lo_tbSubTask
            cboSubTask.DisplayMember = "stsName"
            cboSubTask.ValueMember = "stsID"
            ' When the task has sub-tasks, the label gains an asterisk to mark the field as
            ' required. When it has none, any validation error left on the combo is cleared.
            If lo_tbSubTask.Rows.Count = 0 Then
                lblSubTask.Text = "Sub Task"
                epTimeDetails.SetError(cboSubTask, "")
            Else
                lblSubTask.Text = "Sub Task *"
            End If
            ' Binding a non-empty source selects the first item, so the selection is reset to
            ' leave no sub-task chosen until the user picks one.
            If cboSubTask.Items.Count > 0 Then cboSubTask.SelectedIndex = -1
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        Finally
            l_SQLStmt = Nothing
        End Try
    End Sub

    Private Sub wp_ShowWorkByProject()
        Dim l_SQLstmt As String
        Dim lo_tbWorkMaster As New DataTable
        Dim ll_ProjectID As Long

        ' Rebinds cboWork to the active work items of the selected project, using 0 as the project
        ' id when none is selected.
        Try
            '***** Procedure to get the workmasters having project id

            cboWork.Text = ""

            If cboProject.SelectedValue = Nothing Then
                ll_ProjectID = 0
            Else
                ll_ProjectID = CLng(cboProject.SelectedValue)
            End If

            l_SQLstmt = " SELECT WMID,WMName FROM [Work] " & _
            " WHERE PMId=" & ll_ProjectID & ""

            l_SQLstmt = l_SQLstmt & " AND WMIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY WMName"

            clsDataStore.Access.FillStatement(l_SQLstmt, lo_tbWorkMaster)
            cboWork.DataSource = lo_tbWorkMaster
            cboWork.DisplayMember = "WMName"
            cboWork.ValueMember = "WMID"
            ' Clears the automatic first-item selection after binding, so no work item starts out
            ' chosen.
            If cboWork.Items.Count > 0 Then cboWork.SelectedIndex = -1
            l_SQLstmt = Nothing

        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGridProSummary()
        Dim lo_DRTsSum(), lo_DRPSSum() As DataRow
        Dim lo_DRnewPS As DataRow
        Dim ld_ProID As Double
        Dim li_I, li_J As Integer

        Try
            ' Rebuilds odt_ProSumm with one row per project: the project's total non-deleted hours
            ' from odt_TimeDet, rounded to two decimals.
            odt_ProSumm.Clear()
            For li_I = 0 To odt_TimeDet.Rows.Count - 1
                If odt_TimeDet.Rows(li_I).IsNull("ProjectID") Then Continue For
                ' ld_ProID holds the last project summarised and starts at 0, so only rows that
                ' follow a row of the same project are skipped. Rows of a project that are not
                ' adjacent are summarised again. For example, rows P1, P2, P1 summarise P1 twice.
                If odt_TimeDet.Rows(li_I).Item("ProjectID") <> ld_ProID AndAlso _
                   odt_TimeDet.Rows(li_I).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ld_ProID = CDbl(odt_TimeDet.Rows(li_I).Item("ProjectID"))
                    ' IsDeleted is compared as the text FALSE, both here and in the filter above.
                    lo_DRTsSum = odt_TimeDet.Select("ProjectID = " & ld_ProID & " AND IsDeleted = 'FALSE'")
                    lo_DRPSSum = odt_ProSumm.Select("ProjectID = " & ld_ProID)
                    If lo_DRTsSum.Length > 0 Then
                        ' Removes the summary row left by an earlier visit to the same project, so
                        ' a project never appears twice. AcceptChanges then drops the deleted rows
                        ' from the table.
                        If lo_DRPSSum.Length > 0 Then
                            For li_J = 0 To lo_DRPSSum.Length - 1
                                lo_DRPSSum(li_J).Delete()
                            Next
                            odt_ProSumm.AcceptChanges()
                        End If
                        lo_DRnewPS = odt_ProSumm.NewRow
                        lo_DRnewPS.Item("ProjectID") = lo_DRTsSum(0).Item("ProjectID")
                        lo_DRnewPS.Item("ProjectName") = lo_DRTsSum(0).Item("ProjectName")
                        ' Compute sums TmdNoOfHours over every non-deleted row of the project, not
                        ' only this row. Rows with 1.25 and 2.5 hours give 3.75.
                        lo_DRnewPS.Item("TmdNoOfHours") = odt_TimeDet.Compute("SUM(TmdNoOfHours)", "ProjectID = " & lo_DRTsSum(0).Item("ProjectID") & " AND IsDeleted = 'FALSE'")
                        lo_DRnewPS.Item("TmdNoOfHours") = Math.Round(CDbl(lo_DRnewPS.Item("TmdNoOfHours")), 2)
                        ' A project id of 0 stands for "no project", so it gets no summary row
                        ' even though its hours were summed.
                        If lo_DRnewPS.Item("ProjectID") <> 0 Then
                            odt_ProSumm.Rows.Add(lo_DRnewPS)
                        End If
                        lo_DRnewPS = Nothing
                        odt_ProSumm.AcceptChanges()
                    End If
                End If
            Next
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lo_DRTsSum = Nothing
            lo_DRPSSum = Nothing
        End Try
    End Sub

    Private Sub wp_FillGridTaskSummary()
        Dim lo_DRTsSum(), lo_DRTaskSum() As DataRow
        Dim lo_DRnewTS As DataRow
        Dim ld_TaskID As Double
        Dim li_I, li_J As Integer

        Try
            ' Works the same way as the project summary but groups by TaskID into odt_TaskSumm.
            ' Adjacent rows of the same task are skipped, and a row left by an earlier visit is
            ' replaced.
            odt_TaskSumm.Clear()
            For li_I = 0 To odt_TimeDet.Rows.Count - 1
                If odt_TimeDet.Rows(li_I).IsNull("TaskID") Then Continue For
                If odt_TimeDet.Rows(li_I).Item("TaskID") <> ld_TaskID AndAlso _
                   odt_TimeDet.Rows(li_I).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ld_TaskID = CDbl(odt_TimeDet.Rows(li_I).Item("TaskID"))
                    lo_DRTsSum = odt_TimeDet.Select("TaskID = " & ld_TaskID & " AND IsDeleted = 'FALSE'")
                    lo_DRTaskSum = odt_TaskSumm.Select("TaskID = " & ld_TaskID)
                    If lo_DRTsSum.Length > 0 Then
                        If lo_DRTaskSum.Length > 0 Then
                            For li_J = 0 To lo_DRTaskSum.Length - 1
                                lo_DRTaskSum(li_J).Delete()
                            Next
                            odt_TaskSumm.AcceptChanges()
                        End If
                        lo_DRnewTS = odt_TaskSumm.NewRow
                        lo_DRnewTS.Item("TaskID") = lo_DRTsSum(0).Item("TaskID")
                        lo_DRnewTS.Item("TaskName") = lo_DRTsSum(0).Item("TaskName")
                        lo_DRnewTS.Item("TmdNoOfHours") = odt_TimeDet.Compute("SUM(TmdNoOfHours)", "TaskID = " & lo_DRTsSum(0).Item("TaskID") & " AND IsDeleted = 'FALSE'")
                        lo_DRnewTS.Item("TmdNoOfHours") = Math.Round(CDbl(lo_DRnewTS.Item("TmdNoOfHours")), 2)
                        ' Leaves out the summary for task id 0, which is stored when no task was
                        ' chosen.
                        If lo_DRnewTS.Item("TaskID") <> 0 Then
                            odt_TaskSumm.Rows.Add(lo_DRnewTS)
                        End If
                        lo_DRnewTS = Nothing
                        odt_TaskSumm.AcceptChanges()
                    End If
                End If
            Next
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lo_DRTsSum = Nothing
            lo_DRTaskSum = Nothing
        End Try
    End Sub

    Private Sub wp_GetTmID()
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_SQLstmt, ls_CurrDate As String
        Try
            ' The date is formatted as yyyy-MM-dd for the condition builder and comes from the day
            ' that is active in the month view, not the day view.
            ls_CurrDate = Format(o_MonthView.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_SQLstmt = "SELECT tmID FROM Timesheet "
            lo_ConditionBuilder.BaseQuery = ls_SQLstmt
            ' Both conditions are combined into the base query. The result is the timesheet row
            ' for this employee on that date.
            lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, _
                             ClsConditionBuilder.DataType.DateType, ls_CurrDate, Nothing, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                           ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_SQLstmt = lo_ConditionBuilder.GetQuery()
            '***** Get the timesheet ID *****
            wl_TmID = CLng(clsDataStore.Access.GetSingleValue(ls_SQLstmt))
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQLstmt = Nothing
        End Try
    End Sub

    Private Sub wp_GetBaseHours()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID
            ' A null base-hours value in the Employee row is stored as 0 in wd_BaseHrs.
            wd_BaseHrs = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_AddDetails()
        ' Builds a new odt_TimeDet row from the entry controls, adds it to the table, mirrors it
        ' as a calendar appointment and then refreshes both summaries.
        Dim lo_DRnew As DataRow = odt_TimeDet.NewRow
        Dim lo_appointment As Appointment
        Dim ld_TimeDif As Double
        Dim ld_Remainder, ld_Time As Double
        Dim ll_Hours As Long
        Dim ld_DateTime As Date
        Try
            ' The times are stored as HH:mm text and then parsed back with CDate, so seconds are
            ' dropped and the difference is in whole minutes.
            lo_DRnew.Item("FromTime") = Format(dtpFromTime.Value, "HH:mm")
            lo_DRnew.Item("ToTime") = Format(dtpToTime.Value, "HH:mm")

            ld_TimeDif = DateDiff(DateInterval.Minute, CDate(lo_DRnew.Item("FromTime")), CDate(lo_DRnew.Item("ToTime")))
            ' Minutes become hours rounded to two decimals. For example, 09:15 to 17:45 is 510
            ' minutes, which gives 8.5 hours, and 20 minutes gives 0.33. If the end time is before
            ' the start time, the hours come out negative.
            ld_TimeDif = Math.Round(ld_TimeDif / 60, 2)
            lo_DRnew.Item("TmdNoOfHours") = Math.Round(ld_TimeDif, 2)

            '******** IF PROJECT EXISTS THEN GET THE RESPECTIVE PROJECT ID ELSE ZERO ********
            If cboProject.SelectedValue = Nothing Then
                lo_DRnew.Item("ProjectID") = 0
            Else
                lo_DRnew.Item("ProjectID") = cboProject.SelectedValue
            End If
            If cboProject.Text = "" Then
                lo_DRnew.Item("ProjectName") = ""
            Else
                lo_DRnew.Item("ProjectName") = cboProject.Text
            End If

            '******** IF TASK EXISTS THEN GET THE RESPECTIVE TASK ID ELSE A DEFAULT TASK *******
            If cboTask.SelectedValue = Nothing Then
                lo_DRnew.Item("TaskID") = 0
            Else
                lo_DRnew.Item("TaskID") = cboTask.SelectedValue
            End If
            If cboTask.Text = "" Then
                lo_DRnew.Item("TaskName") = ""
            Else
                lo_DRnew.Item("TaskName") = cboTask.Text
            End If

            '******** IF SUBTASK EXISTS THEN GET THE RESPECTIVE SUBTASK ID ELSE A DEFAULT SUBTASK *******
            If cboSubTask.SelectedValue = Nothing Then
                lo_DRnew.Item("SubTaskID") = 0
            Else
                lo_DRnew.Item("SubTaskID") = cboSubTask.SelectedValue
            End If
            If cboSubTask.Text = "" Then
                lo_DRnew.Item("SubTaskName") = ""
            Else
                lo_DRnew.Item("SubTaskName") = cboSubTask.Text
            End If

            '******** IF WORK EXISTS THEN GET THE RESPECTIVE WORK ID ELSE A DEFAULT WORK *******
            If cboWork.SelectedValue = Nothing Then
                lo_DRnew.Item("WorkID") = 0
            Else
                lo_DRnew.Item("WorkID") = cboWork.SelectedValue
            End If
            If cboWork.Text = "" Then
                lo_DRnew.Item("WorkName") = ""
            Else
                lo_DRnew.Item("WorkName") = cboWork.Text
            End If

            If Trim(txtDescription.Text) = "" Then
                lo_DRnew.Item("tmdtNotes") = ""
            Else
                lo_DRnew.Item("tmdtNotes") = Trim(txtDescription.Text)
            End If

            ' The flag read by wp_ShowSubTask for the selected task, so the row is counted in the
            ' working-hours total only if that task is.
            lo_DRnew.Item("tsIncludeInWrkHrs") = wb_IncInWrkHrs

            ' The row is added before the appointment is built, because the appointment reads its
            ' times and DataKey back from the row.
            odt_TimeDet.Rows.Add(lo_DRnew)

            ' The start and end combine the month view's active date with the time of day from the
            ' stored HH:mm text. Any date part in the pickers is ignored.
            lo_appointment = New Appointment(o_MonthView.CalendarInfo.ActiveDay.Date.Add(CDate(lo_DRnew.Item("FromTime")).TimeOfDay), _
                                             o_MonthView.CalendarInfo.ActiveDay.Date.Add(CDate(lo_DRnew.Item("ToTime")).TimeOfDay))

            ' The subject is three lines: task, sub-task and work. The project name is added in
            ' brackets after the task only when a project was chosen.
            If lo_DRnew.Item("ProjectName") = "" Then
                lo_appointment.Subject = lo_DRnew.Item("TaskName") & ControlChars.NewLine & _
                                            lo_DRnew.Item("SubTaskName") & ControlChars.NewLine & _
                                            lo_DRnew.Item("WorkName")
            Else
                lo_appointment.Subject = lo_DRnew.Item("TaskName") & " (" & lo_DRnew.Item("ProjectName") & ")" & ControlChars.NewLine & _
                                        lo_DRnew.Item("SubTaskName") & ControlChars.NewLine & _
                                        lo_DRnew.Item("WorkName")
            End If

            ' DataKey ties the appointment to its detail row through tshStaticID. This method
            ' never sets that value, so it comes from the table's column definition.
            lo_appointment.DataKey = lo_DRnew.Item("tshStaticID")
            ' Locked keeps the appointment from being moved or resized in the calendar, so its
            ' times change only through this form.
            lo_appointment.Locked = True
            o_Day.CalendarInfo.Appointments.Add(lo_appointment)

            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

            Dim ld_TotalHrs As Double
            ld_TotalHrs = IIf(IsDBNull(odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            Dim ld_Hrs As Double
            ld_Hrs = ld_TotalHrs
            ll_Hours = Int(ld_TotalHrs)
            ld_Remainder = Math.Round(ld_Hrs - ll_Hours, 2) * 100
            ld_DateTime = TimeSerial(CInt(ll_Hours), 0, 0)
            ld_Time = Format(DateAdd(DateInterval.Minute, ld_Remainder, ld_DateTime), "HH.mm")
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the entry controls back into the existing odt_TimeDet row identified by wl_TimeDetID,
    ''' then updates the selected calendar appointments and the totals.
    ''' </summary>
    Private Sub wp_EditDetails()
        Dim lo_DRedit As DataRow
        Dim lo_appointmentTD As Appointment
        Dim ld_TimeDif As Double
        Dim ll_Index As Integer
        Try
            '******** GET THE ROW ********
            lo_DRedit = odt_TimeDet.Rows.Find(wl_TimeDetID)

            '******** GET THE ROW INDEX ********
            ll_Index = odt_TimeDet.Rows.IndexOf(lo_DRedit)

            odt_TimeDet.Rows(ll_Index).Item("FromTime") = Format(dtpFromTime.Value, "HH:mm")
            odt_TimeDet.Rows(ll_Index).Item("ToTime") = Format(dtpToTime.Value, "HH:mm")

            ld_TimeDif = DateDiff(DateInterval.Minute, dtpFromTime.Value, dtpToTime.Value)
            ' As in wp_AddDetails, the hours come from the stored HH:mm values, so seconds are
            ' dropped before dividing by 60.
            ld_TimeDif = DateDiff(DateInterval.Minute, CDate(odt_TimeDet.Rows(ll_Index).Item("FromTime")), CDate(odt_TimeDet.Rows(ll_Index).Item("ToTime")))
            ld_TimeDif = Math.Round(ld_TimeDif / 60, 2)
            odt_TimeDet.Rows(ll_Index).Item("TmdNoOfHours") = ld_TimeDif

            '******** IF PROJECT EXISTS THEN GET THE RESPECTIVE PROJECT ID ELSE -/- ********
            If cboProject.SelectedValue = Nothing Then
                odt_TimeDet.Rows(ll_Index).Item("ProjectID") = 0
            Else
                odt_TimeDet.Rows(ll_Index).Item("ProjectID") = cboProject.SelectedValue
            End If
            ' Unlike wp_AddDetails, the names are copied straight from the combo text. An empty
            ' combo gives an empty name here as well.
            odt_TimeDet.Rows(ll_Index).Item("ProjectName") = cboProject.Text

            '******** IF TASK EXISTS THEN GET THE RESPECTIVE TASK ID ELSE A DEFAULT TASK *******
            If cboTask.SelectedValue = Nothing Then
                odt_TimeDet.Rows(ll_Index).Item("TaskID") = 0
            Else
                odt_TimeDet.Rows(ll_Index).Item("TaskID") = cboTask.SelectedValue
            End If
            odt_TimeDet.Rows(ll_Index).Item("TaskName") = cboTask.Text

            If cboSubTask.SelectedValue = Nothing Then
                odt_TimeDet.Rows(ll_Index).Item("SubTaskID") = 0
            Else
                odt_TimeDet.Rows(ll_Index).Item("SubTaskID") = cboSubTask.SelectedValue
            End If
            odt_TimeDet.Rows(ll_Index).Item("SubTaskName") = cboSubTask.Text

            '******** IF WORK EXISTS THEN GET THE RESPECTIVE WORK ID ELSE A DEFAULT WORK *******
            If cboWork.SelectedValue = Nothing Then
                odt_TimeDet.Rows(ll_Index).Item("WorkID") = 0
            Else
                odt_TimeDet.Rows(ll_Index).Item("WorkID") = cboWork.SelectedValue
            End If
            odt_TimeDet.Rows(ll_Index).Item("WorkName") = cboWork.Text

            If Trim(txtDescription.Text) = "" Then
                odt_TimeDet.Rows(ll_Index).Item("tmdtNotes") = ""
            Else
                odt_TimeDet.Rows(ll_Index).Item("tmdtNotes") = Trim(txtDescription.Text)
            End If

            ' Re-reads the flag from wb_IncInWrkHrs, so a task change during editing also changes
            ' whether the row counts toward working hours.
            odt_TimeDet.Rows(ll_Index).Item("tsIncludeInWrkHrs") = wb_IncInWrkHrs

            '******** GETTING THE SELECTED APPOINTMEN FROM CALENDAR *******
            For Each lo_appointmentTD In o_Day.CalendarInfo.SelectedAppointments.All

                ' Takes the picker values whole, including their date part. wp_AddDetails instead
                ' attaches the times to the month view's active date.
                lo_appointmentTD.StartDateTime = dtpFromTime.Value
                lo_appointmentTD.EndDateTime = dtpToTime.Value

                '******** UPDATING THE APPOINTMENT VARIABLE ********
                If cboProject.Text = "" Then
                    lo_appointmentTD.Subject = cboTask.Text & ControlChars.NewLine & _
                                               cboSubTask.Text & ControlChars.NewLine & _
                                               cboWork.Text
                Else
                    lo_appointmentTD.Subject = cboTask.Text & " (" & cboProject.Text & ")" & ControlChars.NewLine & _
                                               cboSubTask.Text & ControlChars.NewLine & _
                                               cboWork.Text
                End If

                lo_appointmentTD.Locked = True
            Next

            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

            ' Shows the total on the timesheet form: the sum of hours over non-deleted rows whose
            ' task counts toward working hours.
            ObjectForm.objfrmTimeSheet.lblTotal.Text = "Total hrs : " & odt_TimeDet.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")

        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_SaveDetails()
        Try
        Catch ol_Exp As Exception
            MsgBox(ol_Exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
