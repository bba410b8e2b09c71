' Loads one employee's timesheet into a daily schedule view and keeps it in step with a month
' calendar. On load the form puts the month view on the server date, limits it to the range from
' wdt_FromDate to wdt_ToDate, and runs a fixed series of lookups before wp_RetrieveToday fills the
' day view for wdt_FromDate. Clicking a day or stepping a month clears odt_DayTable and the day
' view's appointments, then repeats most of those lookups with wp_Retrieve. When the visible month
' changes, month-wide timesheet, holiday and leave data are reloaded. Other handlers open shared
' expense and leave forms kept in ObjectForm, and every handler shows caught exceptions in a
' message box.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports Microsoft.Office.Interop

Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Builds the selected day's rows from the database and turns them into the day view, the total
    ''' and OT labels, the notes box and the summary grids. It is called from the Load handler; the
    ''' day-click and month-step handlers call wp_Retrieve instead. Fields such as wb_FTP_Enable,
    ''' wl_LvType, wl_HllID, wl_LvID, wl_ReqLeave and wd_BaseHrs are read here and must be set
    ''' before it runs.
    ''' </summary>
    Private Sub wp_RetrieveToday()
        Dim ldr_Row As DataRow
        Dim lv_Cb As New ClsConditionBuilder
        Try

            Dim ls_Sql As String

            ' The query joins the employee's timesheet header to its detail lines and to the
            ' project, work, task and subtask names. The employee filter is written into the base
            ' text, and the date filter is added through the condition builder below.
            ls_Sql = " SELECT TimesheetDetail.tmdID AS tmdID," & _
                     "Timesheet.tmID AS tmID, " & _
                     "Timesheet.tmDate AS tmDate," & _
                     "TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, " & _
                     "Timesheet.tmOTHours AS tmOTHours, " & _
                     "Timesheet.empID AS empID," & _
                     "Timesheet.tmNotes AS Notes," & _
                     "TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                     ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & _
                     ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime,  " & _
                     "TimeSheetDetail.PMID AS ProjectID," & _
                     "Project.PMName AS ProjectName, " & _
                     "TimesheetDetail.WMID AS WorkID," & _
                     "Work.WMName AS WorkName, " & _
                     "TimesheetDetail.TSID AS TaskID," & _
                     "Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                     "TimesheetDetail.stsID AS SubTaskID, " & _
                     "Subtask.stsName AS SubTaskName " & _
                     "FROM ((((TimeSheet LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID " & _
                     "WHERE TimeSheet.empID = " & Me.wl_EmpID


            lv_Cb.BaseQuery = ls_Sql
            ' The date test uses Equals on wdt_FromDate, so only the timesheet recorded for that
            ' exact day is returned.
            lv_Cb.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Me.wdt_FromDate, Nothing, True)


            ls_Sql = lv_Cb.GetQuery()

            ' FillStatement loads into the shared odt_DayTable; the click handlers clear that
            ' table before their own reload so that rows from the previous day are not kept.
            clsDataStore.Access.FillStatement(ls_Sql, Me.odt_DayTable)

            ' The LEFT JOINs give one row with null detail columns for a timesheet that has no
            ' detail lines. Such a day adds no appointments, but the notes, totals, OT label and
            ' summary grids are still filled.
            Dim lb_NoDetail As Boolean = False
            ' Only row 0 is tested. If either its FromTime or its TmdID is null, no appointment is
            ' built for any row.
            If Me.odt_DayTable.Rows.Count > 0 Then
                If Me.odt_DayTable.Rows(0).IsNull("FromTime") Then
                    lb_NoDetail = True
                End If
                If Me.odt_DayTable.Rows(0).IsNull("TmdID") Then
                    lb_NoDetail = True
                End If
            End If

            If Me.odt_DayTable.Rows.Count > 0 Then

                ' The notes come from the timesheet header and are repeated on each joined row, so
                ' row 0 is enough. A null value clears the box so that text from another day does
                ' not remain.
                If Me.odt_DayTable.Rows(0).IsNull("Notes") Then
                    Me.uteNotes.Text = ""
                Else
                    Me.uteNotes.Text = Me.odt_DayTable.Rows(0)("Notes")
                End If

            End If

            For Each ldr_Row In Me.odt_DayTable.Rows
                If lb_NoDetail Then Exit For
                ' Each appointment runs from the selected date plus the time of day in FromTime to
                ' the selected date plus the time of day in ToTime. For example, "09:30" and
                ' "11:00" produce a 09:30 to 11:00 block on wdt_FromDate.
                Dim ld_Ap As New Appointment(CDate(Me.wdt_FromDate).Add(CDate(ldr_Row("FromTime")).TimeOfDay), _
                                             CDate(Me.wdt_FromDate).Add(CDate(ldr_Row("ToTime")).TimeOfDay))

                ' The subject has three lines: task, subtask and work. The project name is added
                ' in brackets after the task only when the row has a project.
                If IsDBNull(ldr_Row("ProjectName")) Then
                    ld_Ap.Subject = ldr_Row("TaskName") & vbNewLine & ldr_Row("SubTaskName") & vbNewLine & ldr_Row("WorkName")
                Else
                    ld_Ap.Subject = ldr_Row("TaskName") & " (" & ldr_Row("ProjectName") & ")" & vbNewLine & ldr_Row("SubTaskName") & vbNewLine & ldr_Row("WorkName")
                End If

                ld_Ap.DataKey = ldr_Row("tshStaticID")
                ' Locked appointments cannot be moved or resized in the day view, so the view only
                ' displays the stored entries.
                ld_Ap.Locked = True

                ' wb_FTP_Enable is set by wp_IsFTPEnabled during Load and decides which table is
                ' searched for the detail line's attachments. In both branches a count above zero
                ' puts the attachment image on the appointment. This runs one count query for each
                ' detail row.
                If wb_FTP_Enable Then

                    Dim ls_Query As String

                    ls_Query = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & ldr_Row("tmdID")

                    Dim ll_Count As Long = clsDataStore.Access.GetSingleValue(ls_Query)

                    If ll_Count > 0 Then
                        ld_Ap.Appearance.Image = My.Resources.Resources.Attachment1
                    End If

                Else
                    Dim ls_Query As String

                    ls_Query = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & ldr_Row("tmdID")

                    Dim ll_Count As Long = clsDataStore.Access.GetSingleValue(ls_Query)

                    If ll_Count > 0 Then
                        ld_Ap.Appearance.Image = My.Resources.Resources.Attachment1
                    End If

                End If

                ' Add returns the appointment it added, so its bar colour is set in the same
                ' statement.
                udvDay.CalendarInfo.Appointments.Add(ld_Ap).BarColor = Color.DarkGray

            Next

            ' Only rows not marked deleted whose task is included in work hours are summed; for
            ' example, 3 h on an included task plus 2 h on an excluded one gives 3. Compute gives
            ' DBNull when no row matches, which the IIf turns into 0. IIf evaluates both
            ' arguments, so the sum is computed twice.
            Me.wd_TotNoOfhrs = IIf(IsDBNull(Me.odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, Me.odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            Me.lblTotal.Text = "Total hrs   " & Me.wd_TotNoOfhrs
            Dim ld_BaseHrs As Double

            'To display the OT amounts
            If wl_LvType = 7 Then
                ' For leave type 7, the base hours are halved and rounded to two places, and only
                ' hours above that count as OT. For example, a base of 8 with 6 hours worked gives
                ' a threshold of 4 and OT of 2.
                ld_BaseHrs = wd_BaseHrs
                ld_BaseHrs = Math.Round(ld_BaseHrs / 2, 2)
                If wd_TotNoOfhrs > ld_BaseHrs Then
                    wd_OThrs = Math.Round(wd_TotNoOfhrs - ld_BaseHrs, 2)
                    llOtHrs.Text = "OT hrs      " & Me.wd_OThrs
                    llOtHrs.Visible = True
                End If
            Else
                ' When any of the holiday, leave or leave-request IDs is above zero, every counted
                ' hour is OT. For example, a total of 5.456 gives 5.46.
                If ((Me.wl_HllID > 0) Or (Me.wl_LvID > 0) Or (Me.wl_ReqLeave > 0)) Then
                    Me.wd_OThrs = (Math.Round(Me.wd_TotNoOfhrs, 2))
                    llOtHrs.Text = "OT hrs      " & Me.wd_OThrs
                    llOtHrs.Visible = True
                Else
                    ' Otherwise OT is the total minus the base hours, rounded to two places. For
                    ' example, 9.5 worked against a base of 8 gives 1.5. At or below the base the
                    ' OT label is hidden.
                    If Me.wd_TotNoOfhrs > Me.wd_BaseHrs Then
                        Me.wd_OThrs = (Math.Round(Me.wd_TotNoOfhrs - Me.wd_BaseHrs, 2))
                        Me.llOtHrs.Text = "OT hrs      " & Me.wd_OThrs
                        Me.llOtHrs.Visible = True
                    Else
                        Me.llOtHrs.Visible = False
                    End If
                End If
            End If
            ' The summary grids are filled after the totals.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_Row = Nothing
            lv_Cb = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Clearing the shared reference lets other code know the form is closed. The same null test is
    ''' used at tsmiSubmitExpense_Click to decide between creating a new form and focusing an
    ''' existing one.
    ''' </summary>
    Private Sub frmDailyTimesheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            'This will be used to reference a Form from another class
            ObjectForm.objfrmDailyTimesheet = Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The order of calls matters. wp_IsFTPEnabled sets the flag that wp_RetrieveToday uses to
    ''' choose the attachment table. The timesheet, leave-request, holiday and leave-type lookups
    ''' run before wp_RetrieveToday, which reads the resulting fields to pick the OT rule.
    ''' </summary>
    Private Sub frmDailyTimesheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ld_Current As DateTime


            ' The active day starts at the server date held in ObjectForm. GetDay with True
            ' creates the Day object if the calendar info does not have one yet.
            ld_Current = ObjectForm.gdt_SQLDate

            Dim d As Infragistics.Win.UltraWinSchedule.Day
            d = Me.umvmMonth.CalendarInfo.GetDay(ld_Current, True)
            Me.umvmMonth.CalendarInfo.ActiveDay = d
            Me.umvmMonth.CalendarLook.ActiveDayAppearance.BackColor = Color.Wheat

            wp_IsFTPEnabled()

            Me.UltraCalendarInfo1.LogicalDayOffset = defaultLogicalDayOffset
            Me.udvDay.FirstVisibleTimeSlot = Me.udvDay.TimeSlots(18)

            Me.lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & Me.umvmMonth.CalendarInfo.ActiveDay.Date.Year

            ' These limits keep month-view navigation within wdt_FromDate to wdt_ToDate. The date
            ' labels are written again just below, after the limits are set.
            Me.umvmMonth.CalendarInfo.MinDate = Me.wdt_FromDate
            Me.umvmMonth.CalendarInfo.MaxDate = Me.wdt_ToDate

            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            lblEmp.Text = ws_EmpName

            wp_SetControlEdition()
            wp_DayTable()
            wp_ProSummary()
            wp_GetOTHours()
            wp_GetTmID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_RetrieveToday()
            ' wp_RetrieveToday loads wdt_FromDate rather than the server-date active day, so that
            ' date is selected in the month view to match the day shown.
            Me.umvmMonth.CalendarInfo.GetDay(CDate(Me.wdt_FromDate), True).Selected = True
            wp_GetStatusID()
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillOTReason()
            wp_FillGrdExp()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()

            wp_AddTableStyles()
            Me.umvmMonth.Focus()
            wp_GetOTReason()


        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the month view scrolls. It stores the new first month's year, month number and
    ''' day count in fields, then reloads the timesheet, holiday and leave data for that month.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            Me.wl_Year = e.NewFirstMonth.Year.YearNumber

            Me.wi_Month = e.NewFirstMonth.MonthNumber
            Me.wl_Count = e.NewFirstMonth.DaysInMonth

            Me.wp_ActiveTable(Me.wi_Month, Me.wl_Year)
            Me.wp_ActiveHoliday(Me.wi_Month, Me.wl_Year)
            Me.wp_ActiveLeave(Me.wi_Month, Me.wl_Year)

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the day that is active in the month view. The day table and the day view's
    ''' appointments are cleared first, because filling and adding both append to what is already
    ''' there. The cursor is reset after End Try, so it returns to the arrow even after an error.
    ''' </summary>
    Private Sub umvmMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim lv_Date As String

            Me.odt_DayTable.Clear()
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            lv_Date = umvmMonth.CalendarInfo.ActiveDay.Date

            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetStatusID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            ' The link file is viewed only when the link grid has at least one row.
            If Me.grdLink.Rows.Count > 0 Then
                wp_ViewLinkFile()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnViewAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAtt.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The attachment is opened only when the attachment grid has rows.
            If Me.grdAttachment.RowCount > 0 Then
                Call wp_ViewAttFile()    'Attachment View
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keeps a single submit-expense form in ObjectForm. On first use it is created as an MDI child
    ''' of ow_Main and shown; after that, the existing form is focused.
    ''' </summary>
    Private Sub tsmiSubmitExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSubmitExpense.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmSubmitExpense) Then
                ObjectForm.objfrmSubmitExpense = New frmSubmitExpense
                ObjectForm.objfrmSubmitExpense.MdiParent = ow_Main
                ObjectForm.objfrmSubmitExpense.Show()

            Else
                ObjectForm.objfrmSubmitExpense.Focus()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the approve-expense form, with LoadAppExp set before Show.
    ''' </summary>
    Private Sub tsmiApproveExpense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiApproveExpense.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmApproveExpense) Then
                ObjectForm.objfrmApproveExpense = New frmApproveExpense
                ObjectForm.objfrmApproveExpense.MdiParent = ow_Main
                ObjectForm.objfrmApproveExpense.LoadAppExp = 8

                ObjectForm.objfrmApproveExpense.Show()
            Else
                ObjectForm.objfrmApproveExpense.Focus()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRequest.Click
        Try

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the approve-leave form, with LoadAppLeave set before Show.
    ''' </summary>
    Private Sub tsmiLeaveApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeaveApprove.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If IsNothing(ObjectForm.objfrmApproveLeave) Then

                ObjectForm.objfrmApproveLeave = New frmApproveLeave
                ObjectForm.objfrmApproveLeave.MdiParent = BasCommon.ow_Main
                ObjectForm.objfrmApproveLeave.LoadAppLeave = 7
                ObjectForm.objfrmApproveLeave.Show()
            Else
                ObjectForm.objfrmApproveLeave.Focus()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSeeMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeeMore.Click
        Try
            Dim palettePosition As Point
            palettePosition = New Point()
            palettePosition.X = 2
            palettePosition.Y = 2

            ' The menu opens at (2, 2) relative to btnSeeMore's top-left corner, just inside the
            ' button.
            Me.cmsSeeMore.Show(btnSeeMore, palettePosition)
            palettePosition = New Point()

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        'previous month
        Me.Cursor = Cursors.WaitCursor
        Dim ld_Date As DateTime

        Try

            ' LastMonth moves the month view back one month before the labels are read from the
            ' active day. The reload that follows matches umvmMonth_Click, except that
            ' wp_GetStatusID runs straight after wp_GetTmID.
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.LastMonth)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            ld_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            odt_DayTable.Clear()
            ld_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()


        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        'next month
        Me.Cursor = Cursors.WaitCursor
        Dim ld_Date As DateTime

        Try

            ' NextMonth moves forward one month. The reload sequence is the same as in
            ' btnPrev_Click, including wp_GetStatusID running early.
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.NextMonth)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            ld_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            odt_DayTable.Clear()
            ld_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
