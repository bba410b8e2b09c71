' Backs this timesheet form's employee, date and load-mode properties and implements the
' ITransaction operations, of which only clear and retrieve have bodies. Retrieve first clears the
' view. It then queries the employee's timesheet rows for the month calendar's active day into
' odt_DayTable and fills the link, attachment and export views. Each detail row becomes a locked
' appointment in the day view. Finally it totals the included hours, works out overtime from
' wd_BaseHrs and the leave and holiday fields, and fills the project and task summaries from the
' same table.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.AppStyling
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports System.Drawing
Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)
    Property EmpName() As String
        Get
            Return ws_EmpName
        End Get
        Set(ByVal Value As String)
            ws_EmpName = Value
        End Set
    End Property
    Property DisplayDate() As String
        Get
            Return ws_DisDate
        End Get
        Set(ByVal Value As String)
            ws_DisDate = Value
        End Set
    End Property
    Property EmpID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal Value As Long)
            wl_EmpID = Value
        End Set
    End Property
    Property FromDate() As String
        Get
            Return wdt_FromDate
        End Get
        Set(ByVal Value As String)
            wdt_FromDate = Value
        End Set
    End Property
    Property ToDate() As String
        Get
            Return wdt_ToDate
        End Get
        Set(ByVal Value As String)
            wdt_ToDate = Value
        End Set
    End Property
    Friend Property LoadForm() As eLoadType
        Get
            Return _LoadForm
        End Get
        Set(ByVal value As eLoadType)
            _LoadForm = value
        End Set
    End Property
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    ''' <summary>
    ''' Resets the day table, notes, hour labels, both summary tables and the day view's
    ''' appointments. Errors are shown in a message box, not raised. The OT label gets its zero text
    ''' back but keeps its current visibility.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            odt_DayTable.Clear()
            uteNotes.Text = ""
            lblTotal.Text = "Total hrs   0"
            odt_ProSummary.Clear()
            odt_TaskSummary.Clear()
            llOtHrs.Text = "OT hrs      0"
            udvDay.CalendarInfo.Appointments.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Row As DataRow
        Dim ld_Baseword As Double
        Dim ll_tmdID As Long
        Dim odt_WorkingDays As New DataTable
        Dim ls_sql As String
        Dim ocb_Condition As New ClsConditionBuilder
        Try
            ' Clearing first means a day with no rows shows an empty view rather than the previous
            ' day's entries.
            wp_Clear()
            ' The LEFT JOINs from TimeSheet mean a header with no detail still returns one row,
            ' with null detail columns. Null from and to times become '00:00' before being
            ' formatted as hh:mm text.
            ls_sql = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate," & _
                     "TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, " & _
                     "Timesheet.empID AS empID,Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                     ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") + " AS FromTime, " & _
                     ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") + " AS ToTime, " & _
                     " TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, " & _
                     "TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                     "TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName " & _
                     "FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID " & _
                     "WHERE TimeSheet.empID = " & wl_EmpID

            ocb_Condition.BaseQuery = ls_sql
            ' Restricts the base query to the active day of the month calendar. The condition is
            ' compared as a date.
            ocb_Condition.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, umvmMonth.CalendarInfo.ActiveDay.Date, Nothing, True)
            ls_sql = ocb_Condition.GetQuery
            clsDataStore.Access.FillStatement(ls_sql, odt_DayTable)
            ' These fills run before the early exits below, so they happen even when the day has
            ' no detail rows.
            wp_FillLink()
            wp_FillAttachment()
            wp_FillGrdExp()
            ' A first row with a null time or tmdID is a header without detail. Retrieval then
            ' stops, so notes, appointments, totals and summaries stay as cleared. With zero rows
            ' these checks are skipped, and the code below runs on an empty table.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("FromTime") Then Exit Sub
                If odt_DayTable.Rows(0).IsNull("TmdID") Then Exit Sub
            End If
            If odt_DayTable.Rows.Count > 0 Then
                ' Notes live on the header, so every detail row repeats them and only the first is
                ' read.
                If odt_DayTable.Rows(0).IsNull("Notes") Then
                    uteNotes.Text = ""
                Else
                    uteNotes.Text = odt_DayTable.Rows(0).Item("Notes")
                End If
            End If
            For Each odr_Row In odt_DayTable.Rows
                ' The "hh:mm" text is parsed only for its time of day and added to the active
                ' date. For example, "09:30" becomes 09:30 on the active day.
                Dim oap_App As New Appointment(umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(odr_Row("FromTime")).TimeOfDay), _
                                               umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(odr_Row("ToTime")).TimeOfDay))
                ' The subject puts task, subtask and work on separate lines. When there is a
                ' project, it is added in parentheses after the task, for example "Design
                ' (Alpha)".
                If IsDBNull(odr_Row("ProjectName")) Then
                    oap_App.Subject = odr_Row("TaskName") & ControlChars.NewLine & odr_Row("SubTaskName") & ControlChars.NewLine & odr_Row("WorkName")
                Else
                    oap_App.Subject = odr_Row("TaskName") & " (" & odr_Row("ProjectName") & ")" & ControlChars.NewLine & odr_Row("SubTaskName") & ControlChars.NewLine & odr_Row("WorkName")
                End If

                oap_App.DataKey = odr_Row("tshStaticID")
                ' Locking stops the user from moving or resizing the entry in the day view.
                oap_App.Locked = True
                ' Each enabled store costs one extra count query per row. Any store with a count
                ' above zero sets the attachment image. Later checks only set the same image and
                ' never clear it.
                If BasCommon.FTPEnable = True Then
                    ls_sql = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & odr_Row("tmdID")
                    ll_tmdID = clsDataStore.Access.GetSingleValue(ls_sql)
                    If ll_tmdID > 0 Then
                        oap_App.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If BasCommon.DMSEnable = True Then
                    ls_sql = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & odr_Row("tmdID")
                    ll_tmdID = clsDataStore.Access.GetSingleValue(ls_sql)
                    If ll_tmdID > 0 Then
                        oap_App.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If BasCommon.LinkEnable = True Then
                    ls_sql = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & odr_Row("tmdID")
                    ll_tmdID = clsDataStore.Access.GetSingleValue(ls_sql)
                    If ll_tmdID > 0 Then
                        oap_App.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                ' Add returns the appointment it added, so the bar colour is set on that
                ' appointment.
                Me.udvDay.CalendarInfo.Appointments.Add(oap_App).BarColor = Color.DarkGray
            Next odr_Row
            ' Compute returns DBNull when no row matches the filter, which is mapped to 0. Only
            ' rows that are not deleted and whose task counts toward working hours are summed.
            wd_TotNoOfhrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs
            ' When wl_LvType is 7, the threshold is half of wd_BaseHrs, rounded to two places. For
            ' example, a base of 7.5 gives 3.75, so 5 hours worked shows 1.25 OT.
            If wl_LvType = 7 Then
                ld_Baseword = wd_BaseHrs
                ld_Baseword = ld_Baseword / 2
                ld_Baseword = Math.Round(ld_Baseword, 2)
                If wd_TotNoOfhrs > ld_Baseword Then
                    wd_OThrs = wd_TotNoOfhrs - ld_Baseword
                    wd_OThrs = Math.Round(wd_OThrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If
            ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                wd_OThrs = wd_TotNoOfhrs
                wd_OThrs = Math.Round(wd_OThrs, 2)
                llOtHrs.Text = "OT hrs      " & wd_OThrs
                llOtHrs.Visible = True
            Else
                ' Otherwise only hours beyond wd_BaseHrs count. For example, a base of 8 and 9.5
                ' hours worked gives 1.5. When the total does not exceed the base, the label keeps
                ' the zero text set by wp_Clear.
                If wd_TotNoOfhrs > wd_BaseHrs Then
                    wd_OThrs = wd_TotNoOfhrs - wd_BaseHrs
                    wd_OThrs = Math.Round(wd_OThrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If
            End If
            ' Both summaries are built from odt_DayTable, so they must run after it has been
            ' filled.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ' The references are released whether retrieval finished, exited early or failed.
            odr_Row = Nothing
            ocb_Condition = Nothing
        End Try
    End Sub
End Class
