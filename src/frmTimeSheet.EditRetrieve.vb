Imports TimeTracker.ClsConditionBuilder
Imports TimeTracker.clsDataStore
Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"

#End Region

#Region "Interface Implementation"

    ''' <summary>
    ''' Saves the active day's timesheet in one transaction. The header row identified by wl_TmID
    ''' gets recomputed hour totals and notes. Each detail row in odt_DayTable is then deleted,
    ''' inserted or updated, according to its IsDeleted flag and its TmdID. On success the day view
    ''' is rebuilt from the database by wp_Retrieve.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim lr_Row As DataRow
        Dim LvStartDate As String
        Dim ld_OtHrs As Double
        Dim lo_SqlTrans As New clsDataStore.Access.Transaction
        Dim QueryString As String
        Dim ls_whereClause As String
        Dim ls_Notes As String
        Dim ld_NoOfHrs As Double
        Dim lo_Cbld As New ClsConditionBuilder

        Try

            ls_whereClause = "'" & Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd") & "'"

            ' Compute returns DBNull when no row matches the filter, and the IIf maps that to 0.
            ' Unlike the total in wp_Retrieve, this sum ignores tsIncludeInWrkHrs and counts every
            ' non-deleted row. IIf evaluates both branches, so Compute always runs twice.
            ld_NoOfHrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE"))

            ' Overtime is only the excess over wd_BaseHrs, rounded to two places. For example, 9.5
            ' hours against a base of 8 gives 1.5. When the total does not exceed the base,
            ' ld_OtHrs keeps its default of 0.
            If ld_NoOfHrs > wd_BaseHrs Then
                ld_OtHrs = Math.Round(ld_NoOfHrs - wd_BaseHrs, 2)
            End If


            If Trim(uteNotes.Text) = "" Then
                ls_Notes = ""
            Else
                ' Single quotes are doubled so the notes stay inside the quoted SQL literal; for
                ' example, O'Neil is written as O''Neil.
                ls_Notes = Trim(uteNotes.Text.Replace("'", "''"))
            End If


            lo_SqlTrans.BeginTransaction()

            ' Numbers use the invariant culture, so the decimal separator is always a period
            ' whatever the user's regional settings: 7.5, never 7,5.
            QueryString = "UPDATE Timesheet SET tmOTHours = " & ld_OtHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", tmNoOfHours = " & ld_NoOfHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                          ",tmNotes = '" & ls_Notes & "' WHERE tmID = " & wl_TmID

            lo_SqlTrans.UpdateStatement(CStr(QueryString))

            ' The header update runs first in the same transaction, so a failure in any detail
            ' statement also undoes the new header totals.
            For Each lr_Row In odt_DayTable.Rows

                ' A null TmdID comes from the left join in wp_Retrieve when a header has no detail
                ' rows, so the row has nothing to save.
                If lr_Row.IsNull("TmdID") Then Continue For

                LvStartDate = umvmMonth.CalendarInfo.ActiveDay.Date

                ' A deleted row with TmdID 0 was added and removed in the grid without ever being
                ' stored, so only positive IDs issue a DELETE.
                If lr_Row("IsDeleted") = True Then
                    If lr_Row("TmdID") > 0 Then
                        QueryString = "DELETE FROM TimeSheetDetail WHERE TmdID=" & lr_Row("TmdID")
                        lo_SqlTrans.DeleteStatement(QueryString)
                        QueryString = Nothing
                    End If
                Else
                    ' TmdID 0 marks a row that exists only in the grid, so it is inserted under
                    ' the current header. Positive IDs are existing rows, which are updated in
                    ' place.
                    If lr_Row("TmdID") = 0 Then
                        LvStartDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

                        ' From and to times are written as short-time strings in the 24-hour hh:mm
                        ' form, which matches the hh:mm text that wp_Retrieve reads back.
                        QueryString = " INSERT INTO TimeSheetDetail(tmID,PMID,WMID," &
                        "tsID,stsID,TmdFromTime, TmdToTime,TmdNoOfHours,tmdtNotes)" &
                        " VALUES(" & wl_TmID & "," & lr_Row("ProjectID") & "," & "" &
                        lr_Row("WorkID") & "," & lr_Row("TaskID") & "," & "" &
                        lr_Row("SubTaskID") & "," & "'" & FormatDateTime(CDate(lr_Row("FromTime")), DateFormat.ShortTime) & "'," & _
                        "'" & FormatDateTime(CDate(lr_Row("ToTime")), DateFormat.ShortTime) & "'," & "" & CDbl(lr_Row("TmdNoOfHours")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" &
                        Replace(lr_Row("tmdtNotes").ToString(), "'", "''") & "')"

                        lo_SqlTrans.InsertStatement(QueryString)
                        QueryString = Nothing

                    ElseIf lr_Row("TmdID") > 0 Then
                        LvStartDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "MM/dd/yyyy")
                        QueryString = " UPDATE TimeSheetDetail SET " & _
                                        " PMID =" & lr_Row("ProjectID") & "," & _
                                        " WMID =" & lr_Row("WorkID") & "," & _
                                        " tsID =" & lr_Row("TaskID") & ", " & _
                                        " stsID =" & lr_Row("SubTaskID") & "," & _
                                        " TmdFromTime ='" & FormatDateTime(CDate(lr_Row("FromTime")), DateFormat.ShortTime) & "'," & _
                                        " TmdToTime ='" & FormatDateTime(CDate(lr_Row("ToTime")), DateFormat.ShortTime) & "'," & _
                                        " tmdtNotes = '" & Replace(lr_Row("tmdtNotes").ToString(), "'", "''") & "'," & _
                                        " TmdNoOfHours = " & CDbl(lr_Row("TmdNoOfHours")).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & _
                                        " WHERE TmdID=" & lr_Row("TmdID") & ""
                        lo_SqlTrans.UpdateStatement(CStr(QueryString))
                        QueryString = Nothing

                    End If
                End If
            Next
            ' The commit is reached only after every statement above has run without an exception.
            lo_SqlTrans.CommitTransaction()

            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
            ' The appointments and the rows are cleared so that the reload starts from an empty
            ' view and table. The reload also brings in the IDs the database assigned to inserted
            ' rows.
            udvDay.CalendarInfo.Appointments.Clear()

            odt_DayTable.Clear()


            wp_Retrieve()

            wp_AddTableStyles()


        Catch ex As Exception
            ' Any exception after BeginTransaction ends here, and the rollback undoes every
            ' statement issued so far in this save.
            lo_SqlTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "TimeTracker")
        Finally
            lr_Row = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Required by ITransaction; it has no body, so a call does nothing.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill


    End Sub

    ''' <summary>
    ''' Loads the active day for employee gl_EmpID, with one row per detail joined to its header and
    ''' to its project, work, task and subtask names. The rows go into odt_DayTable and become
    ''' locked appointments in udvDay. They also feed the total and overtime labels and the summary
    ''' grids.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQL As String
        Dim lr_Row As DataRow
        Dim ldt_table As New DataTable
        Dim lo_cbld As New ClsConditionBuilder
        Dim wheclaus As String
        Dim lo_Appointment As Infragistics.Win.UltraWinSchedule.Appointment
        Dim lb_NoDetail As Boolean

        wheclaus = "'" & Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy/MM/dd") & "'"

        Try

            Call wp_Clear()


            ' The left joins keep the header even when the day has no details; that row then comes
            ' back with null detail columns. Null from and to times are replaced with '00:00'
            ' before being formatted as hh:mm.
            ls_SQL = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate,TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, " & _
                        "Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID,Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes, " & _
                        ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime," & _
                        ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimesheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime, " & _
                        "TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, " & _
                        "TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, TimesheetDetail.stsID AS SubTaskID, " & _
                        "Subtask.stsName AS SubTaskName " & _
                        "FROM ((((TimeSheet " & _
                        "LEFT JOIN TimesheetDetail " & _
                        "ON TimeSheet.tmID = TimesheetDetail.tmID) " & _
                        "LEFT JOIN Project " & _
                        "ON TimesheetDetail.PMID = Project.PMID) " & _
                        "LEFT JOIN [Work] " & _
                        "ON TimesheetDetail.WMID = Work.WMID) " & _
                        "LEFT JOIN Task " & _
                        "ON TimesheetDetail.TSID = Task.TSID) " & _
                        "LEFT JOIN Subtask " & _
                        "ON TimesheetDetail.stsID = Subtask.stsID" & _
                        " WHERE TimeSheet.empID = " & gl_EmpID

            lo_cbld.BaseQuery = ls_SQL
            ' The date filter is added through the condition builder on top of the base query, and
            ' GetQuery returns the combined statement.
            lo_cbld.Add(" TimeSheet.TmDate", ComparisionOperator.Equals, DataType.DateType, umvmMonth.CalendarInfo.ActiveDay.Date, , True)

            ls_SQL = lo_cbld.GetQuery

            clsDataStore.Access.FillStatement(ls_SQL, odt_DayTable)

            Call wp_FillLink()
            Call wp_FillAttachment()

            Call wp_FillFTP()
            Call wp_FillGrdExp()


            ' A null FromTime or TmdID in the first row marks a header-only day. For such a day no
            ' appointments are built and the summary grids are skipped.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("FromTime") Then
                    lb_NoDetail = True
                End If

                If odt_DayTable.Rows(0).IsNull("TmdID") Then
                    lb_NoDetail = True
                End If

            End If

            ' The header notes are taken from the first row, because every joined row repeats the
            ' same header columns.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("Notes") Then
                    uteNotes.Text = ""
                Else
                    uteNotes.Text = CStr(odt_DayTable.Rows(0).Item("Notes"))
                End If
            End If

            For Each lr_Row In odt_DayTable.Rows
                If lb_NoDetail Then Exit For
                lo_Appointment = New Infragistics.Win.UltraWinSchedule.Appointment(umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lr_Row("FromTime")).TimeOfDay), _
                                                                                   umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lr_Row("ToTime")).TimeOfDay))

                ' When both the project name and the notes are present, the subject reads
                ' "Project:notes", with the notes cut to 50 characters by Mid. For example, an
                ' 80-character note keeps its first 50 characters. With empty notes, the subject
                ' is just the project name.
                If Not IsDBNull(lr_Row("ProjectName")) And Not IsDBNull(lr_Row("tmdtNotes")) Then
                    If lr_Row("tmdtNotes") <> "" Then
                        lo_Appointment.Subject = lr_Row("ProjectName") & ":" & Mid(lr_Row("tmdtNotes"), 1, 50)
                    Else
                        lo_Appointment.Subject = lr_Row("ProjectName") & Mid(lr_Row("tmdtNotes"), 1, 50)
                    End If
                Else
                    lo_Appointment.Subject = lr_Row("ProjectName") & Mid(lr_Row("tmdtNotes").ToString(), 1, 50)
                End If


                lo_Appointment.DataKey = lr_Row("tshStaticID")
                lo_Appointment.Locked = True
                ' Each enabled feature counts linked rows in its own table for this detail. Any
                ' match sets the same attachment image, so one icon stands for FTP, document and
                ' link entries alike. This can mean up to three queries per appointment.
                If FTPEnable = True Then
                    ls_SQL = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & lr_Row("tmdID")
                    Dim ount As Long = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If ount > 0 Then
                        lo_Appointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If


                If DMSEnable = True Then

                    ls_SQL = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & lr_Row("tmdID")
                    Dim ount As Long = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If ount > 0 Then
                        lo_Appointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If

                If LinkEnable = True Then

                    ls_SQL = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & lr_Row("tmdID")

                    Dim ount As Long = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If ount > 0 Then
                        lo_Appointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If

                ' Add returns the appointment it added, so its bar colour is set in the same
                ' statement.
                udvDay.CalendarInfo.Appointments.Add(lo_Appointment).BarColor = Color.DarkGray
            Next
            ' This total counts only tasks flagged tsIncludeInWrkHrs, so it can be lower than the
            ' tmNoOfHours that wp_Edit stores.
            wd_TotNoOfhrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

            ' When lg_Edition is 8, neither the total label nor the overtime label is updated.
            If lg_Edition = 8 Then
            Else
                lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs
                ' For leave type 7, overtime starts after half of wd_BaseHrs. With a base of 8,
                ' half is 4, so 6.5 counted hours show 2.5 OT hours.
                If wl_LvType = 7 Then

                    Dim lHalfDay As Double
                    lHalfDay = wd_BaseHrs
                    lHalfDay = Math.Round(lHalfDay / 2, 2)

                    If wd_TotNoOfhrs > lHalfDay Then
                        wd_OThrs = Math.Round(wd_TotNoOfhrs - lHalfDay, 2)
                        llOtHrs.Text = "OT hrs      " & wd_OThrs
                        llOtHrs.Visible = True
                    End If

                ElseIf (wl_HllID) > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then

                    wd_OThrs = Math.Round(wd_TotNoOfhrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                ElseIf wd_TotNoOfhrs > wd_BaseHrs Then

                    wd_OThrs = Math.Round(wd_TotNoOfhrs - wd_BaseHrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                Else
                End If
            End If
            ' The summary grids are rebuilt only when real detail rows exist; otherwise the task
            ' summary table is emptied.
            If lb_NoDetail Then
                odt_TaskSummary.Clear()
            Else
                Call wp_FillGridProSummary()
                Call wp_FillGridTaskSummary()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "TimeTracker")

        Finally
            lr_Row = Nothing
            lo_cbld = Nothing
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Returns the result of Access.CanDeleteStatements for a new, empty collection. If that call
    ''' throws, the message is shown and the function returns False, the default value of a Boolean.
    ''' </summary>
    Private Function wf_CheckCanDelete() As Boolean
        Dim lcol_ColStatements As New Collection

        Try

            If Access.CanDeleteStatements(lcol_ColStatements) Then
                wf_CheckCanDelete = True
            Else
                wf_CheckCanDelete = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "TimeTracker")
        Finally
            lcol_ColStatements = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Empty handler; activating the form triggers nothing here.
    ''' </summary>
    Private Sub frmTimeSheet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Empty handler; focus changes trigger nothing here.
    ''' </summary>
    Private Sub frmTimeSheet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

End Class
