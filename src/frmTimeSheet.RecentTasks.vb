' Adds the selected recent task as a time entry on the calendar's active day, and opens the
' attachment of the selected time detail. wp_AddRecentTask runs a chain of guards, then builds the
' new entry in odt_Temp, a copy of the day table, to check overlaps and overtime. From there it
' either hands over to frmTimeDetails for an overtime reason or writes the Timesheet header and
' the new TimeSheetDetail rows in one transaction, then reloads the day. wp_OpenAttachment counts
' FTP, DMS and link records for wl_TmdID. The fill methods load the tables that the view methods
' then read at row 0, so each fill must run before its view.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinSchedule
Imports TimeTracker.BasCommon
Imports TimeTracker.modLogin
Imports ZipHelper
Imports System.IO
Imports System.Diagnostics
Imports System.IO.Directory
Imports System.Runtime.InteropServices
Imports System.Exception

Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Reads the task at row wl_Index of odt_RecentTask and the slot selected in udvDay. Every
    ''' guard below shows a message and exits before anything is written.
    ''' </summary>
    Private Sub wp_AddRecentTask()
        ' Built from odt_DayTable before any checks, but added to it only in the no-overtime
        ' branch; the same variable is later reused as the loop variable over the day's rows.
        Dim dr_TimeDetails As DataRow = odt_DayTable.NewRow
        Dim lb_Approach As Boolean
        Dim ld_tmNoOfHr As Double
        Dim ld_ActualHrs As Double
        Dim ld_OTHrs As Double
        Dim ld_BaseHrs As Double
        Dim ldt_FromTime As DateTime
        Dim ldt_ToTime As DateTime
        Dim ll_TaskCount As Long
        Dim ls_Sql As String
        Dim ls_StaticID As String
        Dim ls_date As String

        ' The transaction is begun only in the no-overtime branch, and the Catch block rolls it
        ' back.
        Dim lo_Access As New clsDataStore.Access.Transaction

        Try
            'Check Trial Status
            If lg_LicenseType = 0 Then
                ' When lg_LicenseType is 0, the number of Timesheet rows is compared to
                ' gl_DataLock; at or above that count no entry is added.
                ls_Sql = "SELECT COUNT(tmDate) FROM Timesheet"
                ll_TaskCount = clsDataStore.Access.GetSingleValue(ls_Sql)
                If ll_TaskCount >= gl_DataLock Then
                    MsgBox("You have reached the maximum limit of 10 Days." & vbCrLf & "Kindly register to extend trial period or to buy product " & vbCrLf & _
                    "For more information contact DraraVio.", MsgBoxStyle.Critical, "TimeTracker")
                    Exit Sub
                End If
            End If

            'check backdate
            ls_date = umvmMonth.CalendarInfo.ActiveDay.Date
            ' Backdated days are blocked unless wb_CanEdit is set or the rejected-status label is
            ' showing.
            If ls_date < wdt_BackDate And wb_CanEdit = False And lblStatusRejected.Visible = False Then
                MsgBox("You cannot edit backdated entry", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If

            ' Status IDs 4 and 6 block any change; the message treats them as submitted or
            ' approved.
            If wl_StatusID = 4 Or wl_StatusID = 6 Then
                MsgBox("Timesheet is already Submitted/Approved, hence cannot be modified", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If
            'Check for the forward capture
            ls_Sql = "SELECT tsFwdCapture FROM Task WHERE tsID = " & odt_RecentTask.Rows(wl_Index).Item("TaskID")
            lb_Approach = clsDataStore.Access.GetSingleValue(ls_Sql)
            If lb_Approach = False And umvmMonth.CalendarInfo.ActiveDay.Date > Today Then
                MsgBox("The Task cannot be forward capture", MsgBoxStyle.Critical, "TimeTracker")
                Exit Sub
            End If

            'clone data table before adding new row
            odt_Temp = odt_DayTable.Copy

            'Insert Recent Task in Timesheet
            ls_StaticID = odt_RecentTask.Rows(wl_Index).Item("TshStaticID")
            ' The slot range end is the last instant of the selection, so it is moved to the next
            ' whole minute below.
            ldt_FromTime = udvDay.SelectedTimeSlotRange.StartDateTime
            ldt_ToTime = udvDay.SelectedTimeSlotRange.EndDateTime
            ' Example: a slot from 10:00 ending at 10:29:59 becomes 10:30:59 after adding a
            ' minute, and dropping the 59 seconds gives 10:30:00.
            ldt_ToTime = ldt_ToTime.AddMinutes(1)
            If ldt_ToTime.Second = 59 Then
                ldt_ToTime = ldt_ToTime.AddSeconds(-59)
            End If
            ' Whole minutes, converted to hours rounded to two places: 30 minutes gives 0.5, and
            ' 20 minutes gives 0.33.
            ld_tmNoOfHr = DateDiff(DateInterval.Minute, ldt_FromTime, ldt_ToTime)

            ld_tmNoOfHr = Math.Round((ld_tmNoOfHr / 60), 2)

            'Add new row to Temp table
            Dim dr_AddTimeDetail As DataRow = odt_Temp.NewRow
            ' The candidate row goes into the copy first, so the overlap and total checks see it
            ' while odt_DayTable stays unchanged if the method exits.
            dr_AddTimeDetail.Item("FromTime") = ldt_FromTime
            dr_AddTimeDetail.Item("ToTime") = ldt_ToTime
            dr_AddTimeDetail.Item("TmdNoOfHours") = ld_tmNoOfHr
            dr_AddTimeDetail.Item("ProjectID") = odt_RecentTask.Rows(wl_Index).Item("ProjectID")
            dr_AddTimeDetail.Item("ProjectName") = odt_RecentTask.Rows(wl_Index).Item("ProjectName")
            dr_AddTimeDetail.Item("TaskID") = odt_RecentTask.Rows(wl_Index).Item("TaskID")
            dr_AddTimeDetail.Item("TaskName") = odt_RecentTask.Rows(wl_Index).Item("TaskName")
            dr_AddTimeDetail.Item("SubTaskID") = odt_RecentTask.Rows(wl_Index).Item("SubtaskID")
            dr_AddTimeDetail.Item("SubTaskName") = odt_RecentTask.Rows(wl_Index).Item("SubTaskName")
            dr_AddTimeDetail.Item("WorkID") = odt_RecentTask.Rows(wl_Index).Item("WorkID")
            dr_AddTimeDetail.Item("WorkName") = odt_RecentTask.Rows(wl_Index).Item("WorkName")
            dr_AddTimeDetail.Item("tsIncludeInWrkHrs") = odt_RecentTask.Rows(wl_Index).Item("tsIncludeInWrkHrs")

            odt_Temp.Rows.Add(dr_AddTimeDetail)

            ' A True result ends the method with nothing saved and odt_DayTable untouched.
            If wf_CheckDuplicateTime() Then
                Exit Sub
            End If
            ' Sums hours of rows that are not deleted and count toward work hours. Compute returns
            ' DBNull when no row matches, which is turned into 0.
            ld_ActualHrs = IIf(IsDBNull(odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_Temp.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

            ' With leave type 7 the baseline is halved: base 8 gives 4, so 5.5 actual hours gives
            ' 1.5 overtime. On a holiday, leave or requested-leave day all counted hours are
            ' overtime. Otherwise only hours above the base count. Overtime stays 0 when the total
            ' does not exceed the limit.
            If wl_LvType = 7 Then
                ld_BaseHrs = wd_BaseHrs
                ld_BaseHrs = Math.Round((ld_BaseHrs / 2), 2)
                If ld_ActualHrs > ld_BaseHrs Then
                    ld_OTHrs = Math.Round((ld_ActualHrs - ld_BaseHrs), 2)
                End If
            ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                ld_OTHrs = Math.Round(ld_ActualHrs, 2)
            ElseIf ld_ActualHrs > wd_BaseHrs Then
                ld_BaseHrs = wd_BaseHrs
                ld_OTHrs = Math.Round((ld_ActualHrs - ld_BaseHrs), 2)
            End If

            ' Asks for confirmation only when there is overtime and the overtime-reason label is
            ' hidden. Answering No leaves both the database and odt_DayTable unchanged.
            If ld_OTHrs > 0 And lblOvertimeReason.Visible = False Then
                Dim ll_Count As Long = odt_Temp.Rows.Count - 1

                If MessageBox.Show("No of hours exceeded the base line hours " & vbCrLf & "Do you wish to continue ?", "About to continue", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The dialog receives the live day table, the temp table that holds the new
                    ' row, and the overtime hours, and does the saving itself.
                    Dim ofrm_Time As New frmTimeDetails
                    With ofrm_Time
                        ' StaticID 0 is passed to the dialog.
                        .StaticID = 0
                        .odt_TimeDetails = odt_DayTable
                        .odt_ProSum = odt_ProSummary
                        .odt_TaskSum = odt_TaskSummary
                        .o_Dayview = udvDay
                        .o_MonthView = umvmMonth
                        .wl_EmployeeID = ObjectForm.gl_EmpID
                        .HolidayID = wl_HllID
                        .ReqLeaveID = wl_ReqLeave
                        .LeaveID = wl_LvID
                        .HalfDay = wl_LvType
                        .OTHrs = ld_OTHrs
                        .odt_OTTmp = odt_Temp
                        .ShowDialog()
                    End With

                    ' Once the dialog closes, whatever its result, the day is rebuilt from the
                    ' database. Edit, delete and open-attachment are turned off because no entry
                    ' is selected after the reload.
                    udvDay.CalendarInfo.Appointments.Clear()
                    odt_DayTable.Clear()
                    wp_Retrieve()
                    wp_GetTmID()
                    wp_Appearance()
                    wp_GetOTReason()
                    wp_AddTableStyles()
                    wp_TrialCount()
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                    tsmEdit.Enabled = False
                    tsmDelete.Enabled = False
                    tsmOpenAtt.Visible = False
                End If
            Else
                ' Reached when there is no overtime, or when an overtime reason is already shown;
                ' the row is now added to the real day table.
                dr_TimeDetails.Item("FromTime") = ldt_FromTime
                dr_TimeDetails.Item("ToTime") = ldt_ToTime
                dr_TimeDetails.Item("TmdNoOfHours") = ld_tmNoOfHr
                dr_TimeDetails.Item("ProjectID") = odt_RecentTask.Rows(wl_Index).Item("ProjectID")
                dr_TimeDetails.Item("ProjectName") = odt_RecentTask.Rows(wl_Index).Item("ProjectName")
                dr_TimeDetails.Item("TaskID") = odt_RecentTask.Rows(wl_Index).Item("TaskID")
                dr_TimeDetails.Item("TaskName") = odt_RecentTask.Rows(wl_Index).Item("TaskName")
                dr_TimeDetails.Item("SubTaskID") = odt_RecentTask.Rows(wl_Index).Item("SubtaskID")
                dr_TimeDetails.Item("SubTaskName") = odt_RecentTask.Rows(wl_Index).Item("SubTaskName")
                dr_TimeDetails.Item("WorkID") = odt_RecentTask.Rows(wl_Index).Item("WorkID")
                dr_TimeDetails.Item("WorkName") = odt_RecentTask.Rows(wl_Index).Item("WorkName")
                dr_TimeDetails.Item("tsIncludeInWrkHrs") = odt_RecentTask.Rows(wl_Index).Item("tsIncludeInWrkHrs")

                odt_DayTable.Rows.Add(dr_TimeDetails)
                ' The total is recomputed from odt_DayTable, which now holds the same rows as
                ' odt_Temp.
                ld_ActualHrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

                'Insert,Update in the TimeSheet if and only if user opts to continue with Less than no of hours entered in the BaseLine Setup
                If wl_LvType = 7 Then
                    ' Repeats the overtime rules above on the real table, so the stored header
                    ' matches what was checked.
                    ld_BaseHrs = wd_BaseHrs
                    ld_BaseHrs = Math.Round((ld_BaseHrs / 2), 2)
                    If ld_ActualHrs > ld_BaseHrs Then
                        ld_OTHrs = Math.Round((ld_ActualHrs - ld_BaseHrs), 2)
                    End If
                ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                    ld_OTHrs = Math.Round(ld_ActualHrs, 2)
                Else
                    ld_BaseHrs = wd_BaseHrs
                    If ld_ActualHrs > ld_BaseHrs Then
                        ld_OTHrs = Math.Round((ld_ActualHrs - ld_BaseHrs), 2)
                    End If
                End If

                ' Header and detail statements share one transaction, so a failure part way leaves
                ' neither written.
                lo_Access.BeginTransaction()

                ' The active day becomes a quoted yyyy-MM-dd literal. Numbers are formatted with
                ' the invariant culture so the SQL always uses a '.' decimal point whatever the
                ' user's locale.
                ls_date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
                ls_date = "'" & ls_date & "'"

                ' wl_TmID 0 means the day has no header row yet. The insert's returned ID becomes
                ' the tmID that the detail inserts below use. An existing header has its totals
                ' updated, along with the overtime hours in OTReasonTimesheet.
                If wl_TmID = 0 Then
                    ls_Sql = "INSERT INTO Timesheet(tmDate,tmOTHours,tmNoOfHours,empID,hllID) VALUES(" & ls_date & "," & ld_OTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ld_ActualHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ObjectForm.gl_EmpID & "," & wl_HllID & ")"
                    wl_TmID = lo_Access.InsertStatement(ls_Sql)
                Else
                    ls_Sql = "UPDATE Timesheet SET tmOTHours = " & ld_OTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", tmNoOfHours = " & ld_ActualHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",hllID = " & wl_HllID & ", rlID = " & wl_ReqLeave & " WHERE tmID = " & wl_TmID
                    lo_Access.UpdateStatement(ls_Sql)
                    ls_Sql = "UPDATE OTReasonTimesheet SET  ortHours = " & ld_OTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE tmID = " & wl_TmID
                    lo_Access.UpdateStatement(ls_Sql)
                End If

                ' Only rows whose TmID is 0 are inserted; rows with any other TmID are not written
                ' again. Times are stored as short-time strings, and hours use the invariant
                ' culture.
                For Each dr_TimeDetails In odt_DayTable.Rows
                    If dr_TimeDetails.Item("TmID") = 0 Then
                        ls_Sql = " INSERT INTO TimeSheetDetail(tmID,PMID,WMID,tsID,stsID,TmdFromTime, TmdToTime,TmdNoOfHours) " & _
                                    "VALUES(" & wl_TmID & "," & dr_TimeDetails.Item("ProjectID") & "," & dr_TimeDetails.Item("WorkID") & "," & dr_TimeDetails.Item("TaskID") & _
                                    "," & dr_TimeDetails.Item("SubTaskID") & ",'" & FormatDateTime(dr_TimeDetails.Item("FromTime"), vbShortTime) & "','" & _
                                    FormatDateTime(dr_TimeDetails.Item("ToTime"), vbShortTime) & "'," & CDbl(dr_TimeDetails.Item("TmdNoOfHours")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                        lo_Access.InsertStatement(ls_Sql)
                    End If
                Next

                ' Commit happens before the reload, so wp_Retrieve reads the rows just written.
                lo_Access.CommitTransaction()

                ' Same rebuild as the overtime path, except that wp_UpdateForgotTms runs instead
                ' of wp_GetOTReason.
                udvDay.CalendarInfo.Appointments.Clear()
                odt_DayTable.Clear()
                wp_Retrieve()
                wp_GetTmID()
                wp_Appearance()
                wp_UpdateForgotTms()

                wp_AddTableStyles()
                wp_TrialCount()
            End If

        Catch ex As Exception
            ' Undoes statements issued since BeginTransaction; the error text is then shown to the
            ' user.
            lo_Access.RollbackTransaction()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Timescale"
    ''' <summary>
    ''' Copies the shared FTP setting into wb_FTP_Enable; any failure reading it is shown as a
    ''' message.
    ''' </summary>
    Private Sub wp_IsFTPEnabled()
        Try
            wb_FTP_Enable = BasCommon.FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Open Attachment"
    ''' <summary>
    ''' The three sources are checked in turn: FTP, then DMS, then link. Each enabled source
    ''' overwrites wb_OpenForm, so the last enabled one decides its value. Example: one FTP file
    ''' opens and sets False, then DMS enabled with no files sets it back to True. Several sources
    ''' can each open a file in one call.
    ''' </summary>
    Private Sub wp_OpenAttachment()
        Dim ll_Count As Long
        Dim ls_Sql As String

        Try
            If FTPEnable = True Then
                ls_Sql = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & wl_TmdID
                ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)

                ' Exactly one record is opened directly. None or several both set wb_OpenForm to
                ' True.
                If ll_Count = 1 Then
                    wp_FillFTPTskWise()
                    wp_ViewTskFTP()

                    wb_OpenForm = False
                ElseIf ll_Count > 1 Then
                    wb_OpenForm = True
                Else
                    wb_OpenForm = True
                End If
            End If

            If DMSEnable = True Then
                ls_Sql = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & wl_TmdID
                ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)

                If ll_Count = 1 Then
                    wp_FillAttTaskWise()
                    wp_ViewAttachment()
                    wb_OpenForm = False
                ElseIf ll_Count > 1 Then
                    wb_OpenForm = True
                ElseIf ll_Count = 0 Then
                    wb_OpenForm = True
                End If
            End If

            If LinkEnable = True Then
                ls_Sql = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & wl_TmdID
                ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)

                If ll_Count = 1 Then
                    wp_FillLinkTskWise()
                    wp_ViewFile()

                    wb_OpenForm = False
                ElseIf ll_Count > 1 Then
                    wb_OpenForm = True
                ElseIf ll_Count = 0 Then
                    wb_OpenForm = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'Task Wise
    Private Sub wp_ViewAttachment()
        ' Opens only the first attachment row. A row with detail ID 0 or attachment ID 0 is opened
        ' from its own stored path. Any other row is copied from the DMS store into a temp folder
        ' and opened from there.
        Dim ls_Path As String
        Dim ls_FileName As String
        Try
            ' An empty table exits here, so the count check on the next line is always true.
            If odt_TskAttachment.Rows.Count = 0 Then Exit Sub

            If odt_TskAttachment.Rows.Count > 0 Then
                ' Either ID at 0 means the attachment has a full file path rather than a file in
                ' the DMS folder.
                If wl_TmdID = 0 Or odt_TskAttachment.Rows(0).Item("atmdID") = 0 Then
                    ls_FileName = odt_TskAttachment.Rows(0).Item("atmdFilePath")
                    If File.Exists(ls_FileName) Then
                        Process.Start(ls_FileName)
                    Else
                        MsgBox("Please check the file path. File is moved or deleted.", vbInformation, "TimeTracker")
                    End If
                Else
                    If wl_TmdID > 0 Then
                        ls_Path = BasCommon.DMSPath

                        ' Exists here is Directory.Exists, brought in by the System.IO.Directory
                        ' import.
                        If Not Exists(ls_Path) Then
                            MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "TimeTracker")
                            Exit Sub
                        End If
                        ' Also needs a saved timesheet ID; without one nothing opens and no
                        ' message is shown.
                        If wl_TmID > 0 Then
                            ' Source path example: tmdID 12 and file a.pdf give
                            ' DMSPath\TimeTracker_DMS\Task\12\a.pdf.
                            ls_FileName = BasCommon.DMSPath & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID & "\" & odt_TskAttachment.Rows(0).Item("atmdFileName")

                            ' Mirrors the same folder layout under C:\Temp, e.g.
                            ' C:\Temp\TimeTracker_DMS\Task\12, creating it if needed.
                            If Not Exists("C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID) Then
                                CreateDirectory("C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID)
                            End If

                            ' An existing temp copy with the same file name is opened as is and is
                            ' not copied again; each detail ID has its own temp folder.
                            If File.Exists("C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID & "\" & odt_TskAttachment.Rows(0).Item("atmdFileName")) Then
                                Process.Start("C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID & "\" & odt_TskAttachment.Rows(0).Item("atmdFileName"))
                            Else
                                ' File.Copy without overwrite; the check above ensures the target
                                ' does not exist yet.
                                File.Copy(ls_FileName, "C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID & "\" & odt_TskAttachment.Rows(0).Item("atmdFileName"))
                                Process.Start("C:\Temp" & "\" & "TimeTracker_DMS" & "\" & "Task" & "\" & wl_TmdID & "\" & odt_TskAttachment.Rows(0).Item("atmdFileName"))
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'FTP Task Wise
    Private Sub wp_ViewTskFTP()
        ' Opens the first FTP row, split the same way as DMS attachments. With wl_TmID or ftmdID
        ' at 0 the file is opened from its own path; otherwise the stored file name is passed to
        ' wp_DwnldFileFrmTskFTP.
        Dim ls_FileName As String
        Try
            If odt_FTP.Rows.Count > 0 Then
                If wl_TmID = 0 Or odt_FTP.Rows(0).Item("ftmdID") = 0 Then
                    ls_FileName = odt_FTP.Rows(0).Item("ftmdFilePath")
                    ' A missing local file only shows a message; nothing is downloaded.
                    If File.Exists(ls_FileName) Then
                        Process.Start(ls_FileName)
                    Else
                        MsgBox("Please check the file path. File is moved or deleted.", vbInformation, "TimeTracker")
                    End If
                Else
                    wp_DwnldFileFrmTskFTP(odt_FTP.Rows(0).Item("ftmdFileName"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    Private Sub wp_FillAttTaskWise()
        Dim ls_Sql As String

        Try
            ' Cleared first so the table holds only the current detail's rows, which keeps row 0
            ' correct for wp_ViewAttachment.
            odt_TskAttachment.Clear()
            ls_Sql = "SELECT atmdID,tmdID,atmdFileName,atmdNotes FROM AttachmentTimesheetDetail WHERE tmdID = " & wl_TmdID
            clsDataStore.Access.FillStatement(ls_Sql, odt_TskAttachment)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillFTPTskWise()
        Dim ls_Sql As String

        Try
            ' Cleared before filling so wp_ViewTskFTP reads row 0 of this detail only; the file
            ' size column comes along with the name and notes.
            odt_FTP.Clear()
            ls_Sql = "SELECT ftmdID,tmdID,ftmdFileName,ftmdNotes,ftmdFilesize  FROM FtpTimesheetDetail WHERE tmdID = " & wl_TmdID
            clsDataStore.Access.FillStatement(ls_Sql, odt_FTP)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillLinkTskWise()
        Dim ls_Sql As String

        Try
            ' Cleared before filling so the table holds only link rows for the current wl_TmdID.
            odt_TskLink.Clear()
            ls_Sql = "SELECT ltmdID,tmdID,ltmdFilePath,ltmdFileName,ltmdNotes FROM LinkTimesheetDetail WHERE tmdID =  " & wl_TmdID
            clsDataStore.Access.FillStatement(ls_Sql, odt_TskLink)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
