' Handles the timesheet form's events and helpers. A month calendar (umvmMonth) picks the day, a
' day view (udvDay) shows that day's entries, and side grids list links, attachments, FTP files
' and overtime reasons. Load sets the back-date limit and the start day, builds the in-memory
' tables and then calls wp_ShowDay, which calendar clicks, the previous/next day buttons and leave
' deletion reuse to reload a day. Form fields carry state between handlers: wl_TmID for the day's
' timesheet, wl_StaticID and wl_TmdID for the selected entry, wl_StatusID for its status, and
' wl_LinkID, wl_AttID, wl_FtmID and wl_OTID for grid picks. Forms of other modules are opened
' through ObjectForm fields and only focused when they are already open.
Option Explicit On

Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Variables "

    ''' <summary>Defines whether the form is opened from timesheet or month view</summary>
    ''' <remarks></remarks>
    Friend Enum eLoadType
        ''' <summary>
        ''' Only FromMonthView is tested, in frmTimeSheet_Load: it opens the form on the month
        ''' view's selected day, and any other value opens it on today.
        ''' </summary>
        FromTimeSheet = 1
        FromMonthView = 2
        fromCalendardoubleClick = 3
    End Enum

#End Region

#Region " User defined functions "

    ''' <summary>
    ''' Builds three tables of the same shape for task links, attachments and FTP files: an
    ''' auto-numbered key, the record ID, the detail ID (tmdID), the path, name and notes of the
    ''' file, and an IsDeleted flag. The FTP table also has a file size. Calling it again replaces
    ''' all three tables with empty ones.
    ''' </summary>
    Private Sub wp_Datatable()

        Try
            'Task Link
            odt_TskLink = New DataTable
            'TskLnkStaticID Pkey
            ' first column type long (autoincrement)  
            odt_TskLink.Columns.Add().ColumnName = "TskLnkStaticID"
            ' The key column gets its type before it becomes the primary key. AutoIncrement with
            ' seed 1 (and the default step of 1) gives rows added without a key the values 1, 2, 3
            ' and so on, so each row can be found by key before it has a database ID.
            odt_TskLink.Columns("TskLnkStaticID").DataType = GetType(Long)
            odt_TskLink.PrimaryKey = New DataColumn() {odt_TskLink.Columns("TskLnkStaticID")}
            odt_TskLink.Columns("TskLnkStaticID").AutoIncrement = True
            odt_TskLink.Columns("TskLnkStaticID").AutoIncrementSeed = 1
            ' ID
            odt_TskLink.Columns.Add().ColumnName = "ltmdID"
            odt_TskLink.Columns("ltmdID").DataType = GetType(Long)
            ' ID columns default to 0, so a row added here but not yet stored reads 0 rather than
            ' DBNull.
            odt_TskLink.Columns("ltmdID").DefaultValue = 0
            'tmd ID
            odt_TskLink.Columns.Add().ColumnName = "tmdID"
            odt_TskLink.Columns("tmdID").DataType = GetType(Long)
            odt_TskLink.Columns("tmdID").DefaultValue = 0
            'File Path
            odt_TskLink.Columns.Add().ColumnName = "ltmdFilePath"
            odt_TskLink.Columns("ltmdFilePath").DataType = GetType(String)
            ' Text columns default to an empty string, so a row that leaves them unset never holds
            ' DBNull there.
            odt_TskLink.Columns("ltmdFilePath").DefaultValue = ""
            ' ColumnName File Name
            odt_TskLink.Columns.Add().ColumnName = "ltmdFileName"
            odt_TskLink.Columns("ltmdFileName").DataType = GetType(String)
            odt_TskLink.Columns("ltmdFileName").DefaultValue = ""
            'File Notes
            odt_TskLink.Columns.Add().ColumnName = "ltmdNotes"
            odt_TskLink.Columns("ltmdNotes").DataType = GetType(String)
            odt_TskLink.Columns("ltmdNotes").DefaultValue = ""
            'IsDeleted
            odt_TskLink.Columns.Add().ColumnName = "IsDeleted"
            odt_TskLink.Columns("IsDeleted").DataType = GetType(Boolean)
            ' New rows start with IsDeleted set to False.
            odt_TskLink.Columns("IsDeleted").DefaultValue = False

            'Task attachment
            odt_TskAttachment = New DataTable
            'TskAttStaticID Pkey
            ' first column type long (autoincrement)  
            odt_TskAttachment.Columns.Add().ColumnName = "TskAttStaticID"
            odt_TskAttachment.Columns("TskAttStaticID").DataType = GetType(Long)
            odt_TskAttachment.PrimaryKey = New DataColumn() {odt_TskAttachment.Columns("TskAttStaticID")}
            odt_TskAttachment.Columns("TskAttStaticID").AutoIncrement = True
            odt_TskAttachment.Columns("TskAttStaticID").AutoIncrementSeed = 1
            ' ID
            odt_TskAttachment.Columns.Add().ColumnName = "atmdID"
            odt_TskAttachment.Columns("atmdID").DataType = GetType(Long)
            odt_TskAttachment.Columns("atmdID").DefaultValue = 0
            'tmd ID
            odt_TskAttachment.Columns.Add().ColumnName = "tmdID"
            odt_TskAttachment.Columns("tmdID").DataType = GetType(Long)
            odt_TskAttachment.Columns("tmdID").DefaultValue = 0
            'File Path
            odt_TskAttachment.Columns.Add().ColumnName = "atmdFilePath"
            odt_TskAttachment.Columns("atmdFilePath").DataType = GetType(String)
            odt_TskAttachment.Columns("atmdFilePath").DefaultValue = ""
            ' ColumnName File Name
            odt_TskAttachment.Columns.Add().ColumnName = "atmdFileName"
            odt_TskAttachment.Columns("atmdFileName").DataType = GetType(String)
            odt_TskAttachment.Columns("atmdFileName").DefaultValue = ""
            'File Notes
            odt_TskAttachment.Columns.Add().ColumnName = "atmdNotes"
            odt_TskAttachment.Columns("atmdNotes").DataType = GetType(String)
            odt_TskAttachment.Columns("atmdNotes").DefaultValue = ""
            'Is Deleted
            odt_TskAttachment.Columns.Add().ColumnName = "IsDeleted"
            odt_TskAttachment.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_TskAttachment.Columns("IsDeleted").DefaultValue = False

            'FTP 
            odt_FTP = New DataTable
            'TskFtpStaticID Pkey
            ' first column type long (autoincrement)  
            odt_FTP.Columns.Add().ColumnName = "TskFtpStaticID"
            odt_FTP.Columns("TskFtpStaticID").DataType = GetType(Long)
            odt_FTP.PrimaryKey = New DataColumn() {odt_FTP.Columns("TskFtpStaticID")}
            odt_FTP.Columns("TskFtpStaticID").AutoIncrement = True
            odt_FTP.Columns("TskFtpStaticID").AutoIncrementSeed = 1
            ' ID
            odt_FTP.Columns.Add().ColumnName = "ftmdID"
            odt_FTP.Columns("ftmdID").DataType = GetType(Long)
            odt_FTP.Columns("ftmdID").DefaultValue = 0
            'tmd ID
            odt_FTP.Columns.Add().ColumnName = "tmdID"
            odt_FTP.Columns("tmdID").DataType = GetType(Long)
            odt_FTP.Columns("tmdID").DefaultValue = 0
            'File Path
            odt_FTP.Columns.Add().ColumnName = "ftmdFilePath"
            odt_FTP.Columns("ftmdFilePath").DataType = GetType(String)
            odt_FTP.Columns("ftmdFilePath").DefaultValue = ""
            ' ColumnName File Name
            odt_FTP.Columns.Add().ColumnName = "ftmdFileName"
            odt_FTP.Columns("ftmdFileName").DataType = GetType(String)
            odt_FTP.Columns("ftmdFileName").DefaultValue = ""
            'File Notes
            odt_FTP.Columns.Add().ColumnName = "ftmdNotes"
            odt_FTP.Columns("ftmdNotes").DataType = GetType(String)
            odt_FTP.Columns("ftmdNotes").DefaultValue = ""

            'File Size
            odt_FTP.Columns.Add().ColumnName = "ftmdFilesize"
            ' Size is held as a Double and defaults to 0. It is the only column with no twin in
            ' the other two tables.
            odt_FTP.Columns("ftmdFilesize").DataType = GetType(Double)
            odt_FTP.Columns("ftmdFilesize").DefaultValue = 0

            'Is Deleted
            odt_FTP.Columns.Add().ColumnName = "IsDeleted"
            odt_FTP.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_FTP.Columns("IsDeleted").DefaultValue = False
        Catch ex As Exception
            ' Errors while building the tables are shown and not rethrown, so Load goes on with
            ' whatever tables were built.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Gets the overtime reason
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetOTReason()

        Try
            Dim ls_sql As String
            Dim ls_Reason As String
            ' wl_TmID is joined straight into the SQL text, so it must already hold the day's
            ' timesheet ID; wp_ShowDay calls wp_GetTmID first. The LEFT JOIN keeps a reason row
            ' even when it has no matching UsrChild row, and that row yields a null name.
            ls_sql = "SELECT usrchild.usrcName FROM OTReasonTimesheet LEFT JOIN UsrChild ON  " & _
                    "OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID WHERE tmID = " & _
                    wl_TmID

            ' IIf evaluates both of its arguments, so the query runs twice: once for the DBNull
            ' test and once for the value kept. A null name becomes an empty string. If the call
            ' returns Nothing, the string is Nothing, and VB compares that as equal to "".
            ls_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))

            ' The label is shown only when a reason name was found, and it is hidden otherwise, so
            ' a day without a reason never keeps the previous day's text.
            If ls_Reason <> "" Then
                lblOvertimeReason.Visible = True
                lblOvertimeReason.Text = "OT Reason : " & ls_Reason
            Else
                lblOvertimeReason.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Gets the reject reason
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetRejectReason()

        Dim obj_Cond As New ClsConditionBuilder

        Try

            Dim ls_sql As String
            Dim ls_Reason As String
            Dim ls_FromDate As String

            ' The active day, formatted yyyy-MM-dd, is used as both bounds. This finds the
            ' rejected submission whose period contains the day. For example, day 15 matches a
            ' period from day 10 to day 16, because stmToDate >= 15 and stmFromDate <= 15.
            ls_FromDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' Status 5 is the value tsmiQlCheckStatus_Click reports as Rejected.
            ls_sql = "SELECT stmStatusReason FROM SubmitTimesheet  WHERE stmStatus_syscID = " _
                     + CStr(5) & ""
            obj_Cond.BaseQuery = ls_sql

            obj_Cond.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals,
                         ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
            obj_Cond.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals,
                         ClsConditionBuilder.DataType.DateType, ls_FromDate, Nothing, True)
            obj_Cond.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals,
                         ClsConditionBuilder.DataType.DateType, ls_FromDate, Nothing, True)

            ' The final SQL comes from the builder, which has been given the base query and the
            ' three conditions on employee and period.
            ls_sql = obj_Cond.GetQuery

            ' As in wp_GetOTReason, IIf runs the query twice, and a null reason becomes an empty
            ' string.
            ls_Reason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))

            ' The reason is only used as the tooltip of lblStatusRejected. When no reason is
            ' found, the tooltip reads just "Rejected : ".
            ttTimeSheet.SetToolTip(lblStatusRejected, "Rejected : " & ls_Reason)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_DeleteDMS()
        Try

            Dim ls_DMSPath As String
            ls_DMSPath = BasCommon.DMSPath
            ' Deletes the selected entry's document folder, named after wl_TmdID, together with
            ' all its files and subfolders, as the True argument asks. A folder that does not
            ' exist is skipped.
            If System.IO.Directory.Exists(ls_DMSPath & "\TimeTracker_DMS\Task\" & wl_TmdID) Then
                System.IO.Directory.Delete(ls_DMSPath & "\TimeTracker_DMS\Task\" & wl_TmdID, True)
            End If

        Catch ex As Exception
            ' Errors go back to the caller here instead of a message box, unlike the other helpers
            ' in this file.
            Throw ex
        End Try
    End Sub

    Private Function wf_GetDMSPath() As String
        Dim ls_DMSPath As String = ""
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return ls_DMSPath
    End Function

#End Region

#Region " Control Events & function "

    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Try
            ' Moves the calendar back one month. The day shown in the day view is not reloaded
            ' here.
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousMonthMulti)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextMonthMulti)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, btnAdd.Click, tsmAdd.Click
        ' The cursor is reset after the Using block, so it is restored on every path, including
        ' the early exits and caught errors. The dialog is disposed on those paths too.
        Me.Cursor = Cursors.WaitCursor

        Using ofrmTime As New frmTimeDetails
            Dim ls_Date As String

            Try
                ls_Date = umvmMonth.CalendarInfo.ActiveDay.Date

                ' Back-dated days are refused unless wb_CanEdit is set. The test is strictly "less
                ' than", so with a limit of 7 days, a day 8 days ago is refused while a day
                ' exactly 7 days ago passes.
                If ls_Date < wdt_BackDate And wb_CanEdit = False Then
                    MsgBox("You cannot add backdated entry", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
                    Exit Try
                ElseIf wl_StatusID = 4 Or wl_StatusID = 6 Then
                    MsgBox("Timesheet is already Submitted/Approved, hence cannot be modified", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
                    Exit Try
                End If

                With ofrmTime
                    ' StaticID 0 is what the add path passes, while Edit passes the selected
                    ' entry's key.
                    .StaticID = 0
                    ' The dialog gets the form's own day table, views and summary tables
                    ' (references, not copies), together with the day's holiday, leave and OT
                    ' values read by wp_ShowDay.
                    .odt_TimeDetails = odt_DayTable
                    .o_Dayview = udvDay
                    .odt_ProSum = odt_ProSummary
                    .odt_TaskSum = odt_TaskSummary
                    .o_MonthView = umvmMonth
                    .wl_EmployeeID = gl_EmpID
                    .HolidayID = wl_HllID
                    .ReqLeaveID = wl_ReqLeave
                    .LeaveID = wl_LvID
                    .HalfDay = wl_LvType
                    .OTHrs = wd_OThrs
                    .ForGotTmsDate = ws_ForogotTmsDate
                    ' ShowDialog blocks, so the refresh below runs only after the dialog has
                    ' closed.
                    .ShowDialog()
                End With

                ' The day view and day table are emptied before wp_Retrieve, so the reload does
                ' not pile onto the old appointments and rows, whatever the dialog changed.
                udvDay.CalendarInfo.Appointments.Clear()
                odt_DayTable.Clear()
                wp_Retrieve()
                ' Add also re-reads the timesheet ID, which Edit does not, before the appearance
                ' and OT reason refresh.
                wp_GetTmID()
                wp_Appearance()
                wp_GetOTReason()
                wp_FillRecentTask()
                wp_AddTableStyles()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
            End Try
        End Using

        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEdit.Click, btnEdit.Click, tsmEdit.Click

        Me.Cursor = Cursors.WaitCursor

        Using ofrmTime As New frmTimeDetails
            Dim ls_Date As String

            Try

                ls_Date = umvmMonth.CalendarInfo.ActiveDay.Date
                If ls_Date < wdt_BackDate And wb_CanEdit = False Then
                    MsgBox("You cannot edit backdated entry", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
                    Exit Try

                ElseIf wl_StatusID = 4 Or wl_StatusID = 6 Then
                    MsgBox("Timesheet is already Submitted/Approved, hence cannot be modified", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
                    Exit Try

                ElseIf wl_StaticID = 0 Then
                    MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                    Exit Try
                End If

                ' The first selected appointment's DataKey, which is the day table key, replaces
                ' wl_StaticID. With nothing selected, the value from the last click stays.
                For Each OAppointment In udvDay.CalendarInfo.SelectedAppointments.All
                    wl_StaticID = CLng(OAppointment.DataKey)
                    Exit For
                Next

                With ofrmTime
                    .StaticID = wl_StaticID
                    .odt_TimeDetails = odt_DayTable
                    .odt_ProSum = odt_ProSummary
                    .odt_TaskSum = odt_TaskSummary
                    .o_Dayview = udvDay
                    .o_MonthView = umvmMonth
                    .wl_EmployeeID = gl_EmpID
                    .HolidayID = wl_HllID
                    .ReqLeaveID = wl_ReqLeave
                    .LeaveID = wl_LvID
                    .HalfDay = wl_LvType
                    .OTHrs = wd_OThrs
                    .ForGotTmsDate = ws_ForogotTmsDate
                    .ShowDialog()
                End With

                udvDay.CalendarInfo.Appointments.Clear()
                odt_DayTable.Clear()
                wp_Retrieve()
                wp_Appearance()
                wp_GetOTReason()
                wp_FillRecentTask()
                wp_AddTableStyles()
                ' The reload drops the selection, so the entry commands stay off until an entry is
                ' clicked again.
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                tsmEdit.Enabled = False
                tsmDelete.Enabled = False
                tsmOpenAtt.Visible = False

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
            End Try
        End Using
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbQukLnk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbQukLnk.Click

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, btnDelete.Click, tsmDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Date As String

            ls_Date = umvmMonth.CalendarInfo.ActiveDay.Date
            ' Only the back-date rule is tested before wp_Delete runs.
            If ls_Date < wdt_BackDate And wb_CanEdit = False Then
                MsgBox("You cannot delete backdated entry", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
                Exit Try
            Else : wp_Delete()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQlSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQlSubmit.Click, tsmiSubmit.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The form is created only while the shared ObjectForm field is empty. Otherwise the
            ' open instance is brought forward.
            If IsNothing(ObjectForm.objfrmSubmitTimesheet) Then
                ObjectForm.objfrmSubmitTimesheet = New frmSubmitTimesheet()
                ObjectForm.objfrmSubmitTimesheet.MdiParent = BasCommon.ow_Main
                ' The load mode is set before Show, so the new form already has it when its Load
                ' event runs.
                ObjectForm.objfrmSubmitTimesheet.LoadSubTimesheet = 2
                ObjectForm.objfrmSubmitTimesheet.Show()
            Else
                ObjectForm.objfrmSubmitTimesheet.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQlCheckStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQlCheckStatus.Click, tsmiChekcStatus.Click
        Try
            ' Statuses 6, 4 and 5 map to Approved, Submitted and Rejected. Any other value reads
            ' as pending.
            If wl_StatusID = 6 Then
                MsgBox("Approved", MsgBoxStyle.Information, "TimeTracker")
            ElseIf wl_StatusID = 4 Then
                MsgBox("Submitted", MsgBoxStyle.Information, "TimeTracker")
            ElseIf wl_StatusID = 5 Then
                MsgBox("Rejected", MsgBoxStyle.Information, "TimeTracker")
            Else
                MsgBox("Pending for Submission", MsgBoxStyle.Information, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub ExpenseDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQlExpDet.Click, tsmiExpenseDetail.Click, lblimgExpense.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The same single-instance pattern is used as for the submit form, with the expense
            ' form's own load mode set before Show.
            If IsNothing(ObjectForm.objfrmExpense) Then
                ObjectForm.objfrmExpense = New frmExpense()
                ObjectForm.objfrmExpense.MdiParent = BasCommon.ow_Main
                ObjectForm.objfrmExpense.LoadExpDetail = 4
                ObjectForm.objfrmExpense.Show()
            Else
                ObjectForm.objfrmExpense.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiRequestQl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRequestQl.Click, tsmiRequest.Click, lblLeave.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The same single-instance pattern is used for the leave request form.
            If IsNothing(ObjectForm.objfrmRequestLeave) Then
                ObjectForm.objfrmRequestLeave = New frmRequestLeave()
                ObjectForm.objfrmRequestLeave.MdiParent = BasCommon.ow_Main
                ObjectForm.objfrmRequestLeave.LoadRequestLeave = 3
                ObjectForm.objfrmRequestLeave.Show()
            Else
                ObjectForm.objfrmRequestLeave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            ' The orange image shows while the pointer is over the button, and the MouseLeave
            ' handler restores the green one. The three buttons below follow the same pairing.
            btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseHover
        Try
            btnPreMonth.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseLeave
        Try
            btnPreMonth.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseHover
        Try
            btnNxtMnth.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseLeave
        Try
            btnNxtMnth.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub udvDay_BeforeTimeSlotSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeTimeSlotSelectionChangedEventArgs) Handles udvDay.BeforeTimeSlotSelectionChanged

    End Sub

    ''' <summary>
    ''' Opens the screen on today, or on the day picked in the month view, and shows that day: its
    ''' entries, notes, attachments, status, leave and holiday, and the month's marks. The back-date
    ''' limit is the employee's empBackdtEntryDays before today (none while it is not set).
    ''' </summary>
    Private Sub frmTimeSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The query is parameterised on the employee. The value is used only when a row exists
            ' and its column is not null; otherwise wdt_BackDate keeps the value it already had.
            Dim lo_Days As Object = clsDataStore.Access.GetSingleValue("SELECT empBackdtEntryDays FROM Employee WHERE empID = ?", New Object() {gl_EmpID})
            ' For example, empBackdtEntryDays = 7 gives a limit of today minus 7 days. The Add,
            ' Edit and Delete handlers compare the active day against this date.
            If lo_Days IsNot Nothing AndAlso Not IsDBNull(lo_Days) Then wdt_BackDate = Today.AddDays(-CLng(lo_Days))
            Dim ld_Day As Date = Today
            If _LoadForm = eLoadType.FromMonthView Then
                With objfrmMonthview.UmvsMonthview.CalendarInfo
                    ' The month view's first selected appointment takes precedence over its active
                    ' day. With nothing selected, the active day is used.
                    ld_Day = If(.SelectedAppointments.Count > 0, .SelectedAppointments.Item(0).Day.Date, .ActiveDay.Date)
                End With
            End If
            ' The active day is set before any helper runs, because wp_ShowDay and
            ' wp_GetRejectReason read it. True lets the calendar create the day object when it has
            ' none yet.
            umvmMonth.CalendarInfo.ActiveDay = umvmMonth.CalendarInfo.GetDay(ld_Day, True)
            ' wi_Month and wl_Year are shared with umvmMonth_BeforeMonthScroll, which replaces
            ' them when the shown month changes.
            wi_Month = ld_Day.Month
            wl_Year = ld_Day.Year
            wp_IsFTPEnabled()
            wp_SetControlEdition()
            wp_CheckRightsOnLoad()
            ' The table-building helpers run before wp_ShowDay, which clears odt_DayTable and
            ' expects it to exist.
            wp_DayTable()
            wp_Datatable()
            wp_ProSummary()
            wp_GetOTHours()
            wp_GetTmID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_RetrieveToday()
            ' These calls mark the entry, holiday, leave and rejected days of the start month on
            ' the calendar.
            wp_ActiveTable(wi_Month, wl_Year)
            wp_ActiveHoliday(wi_Month, wl_Year)
            wp_ActiveLeave(wi_Month, wl_Year)
            wp_ActiveRejectedDates(wi_Month, wl_Year)
            wp_GetHolidaysInMonth()
            wp_FillRecentTask()
            wp_TrialCount()
            ' wp_ShowDay re-reads the day's IDs and then loads the entries and side grids for the
            ' active day.
            wp_ShowDay()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the calendar's active day: its header, entries, attachments, links, FTP files, OT
    ''' reasons, expenses, leave, holiday and submission status.
    ''' </summary>
    Private Sub wp_ShowDay()
        lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
        lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
        ' Selection state is reset first. No entry is picked on a newly shown day, so Edit, Delete
        ' and Open Attachment are off.
        wl_StaticID = 0
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        tsmEdit.Enabled = False
        tsmDelete.Enabled = False
        tsmOpenAtt.Visible = False
        ' The day's IDs and status are read before wp_Retrieve and the reason lookups, which
        ' depend on them. For example, wp_GetOTReason puts wl_TmID into its SQL.
        wp_GetTmID()
        wp_GetReqLeaveID()
        wp_GetHolID()
        wp_GetLeaveType()
        wp_GetStatusID()
        wp_GetStmID()
        wp_ForgotTmsDate()
        ' The old day's appointments and rows are removed before the new day is retrieved.
        udvDay.CalendarInfo.Appointments.Clear()
        odt_DayTable.Clear()
        wp_Retrieve()
        wp_FillOTReason()
        wp_CountAtt()
        wp_GetExpenseStatus()
        wp_ExpStsID()
        wp_GetOTReason()
        ' The reject reason is looked up by employee and active day, not by wl_TmID.
        wp_GetRejectReason()
        wp_AddTableStyles()
    End Sub

    Private Sub frmTimeSheet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clearing the shared reference makes the next request create a new form instead of
        ' focusing this closed one. This is the IsNothing test the other forms here use.
        ObjectForm.objfrmTimeSheet = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        wp_Save()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>A day picked in the month calendar, or the previous/next day, is shown.</summary>
    Private Sub umvmMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowDay()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' PerformAction moves the active day back by one. The calendar click handler is then
        ' called directly to show the new day.
        umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousDay)
        umvmMonth_Click(sender, e)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The same as btnPrev_Click, moving one day forward.
        umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextDay)
        umvmMonth_Click(sender, e)
    End Sub

    ''' <summary>Marks the entry, holiday, leave and rejected days of the month about to be shown.</summary>
    Private Sub umvmMonth_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            ' The new first month is taken from the event arguments, so the marks are applied to
            ' the month about to appear rather than the one being left.
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wp_ActiveTable(wi_Month, wl_Year)
            wp_ActiveHoliday(wi_Month, wl_Year)
            wp_ActiveLeave(wi_Month, wl_Year)
            wp_ActiveRejectedDates(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The selected entry becomes the one Edit, Delete and Open Attachment work on (wl_StaticID,
    ''' its detail row wl_TmdID and the hours it adds to the day's total, which counts only tasks
    ''' included in working hours); with none selected they are switched off.
    ''' </summary>
    Private Sub udvDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles udvDay.Click
        Try
            ' The pick is cleared first, so a click on an empty slot leaves no entry selected.
            wl_StaticID = 0
            For Each OAppointment In udvDay.CalendarInfo.SelectedAppointments.All
                wl_StaticID = CLng(OAppointment.DataKey)
                Exit For
            Next
            If wl_StaticID > 0 Then
                ' Rows.Find needs a primary key on odt_DayTable. A key with no matching row
                ' returns Nothing, the next line then throws, and the Catch shows that as a
                ' message.
                Dim lr_Row As DataRow = odt_DayTable.Rows.Find(wl_StaticID)
                wl_TmdID = lr_Row("TmdID")
                ' True.Equals returns False for both DBNull and False, so only a True flag counts.
                ' For example, an entry of 2.5 hours gives 2.5 when included in working hours and
                ' 0 otherwise.
                wd_NoofHrs = If(True.Equals(lr_Row("tsIncludeInWrkHrs")), lr_Row("TmdNoOfHours"), 0)
                ' Whether Edit and Delete are enabled for the picked entry is left to
                ' wp_CheckRightsOnClick.
                wp_CheckRightsOnClick()
                tsmOpenAtt.Visible = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                tsmEdit.Enabled = False
                tsmDelete.Enabled = False
                tsmOpenAtt.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>A double click edits the selected entry, or adds one in the selected time slots.</summary>
    Private Sub udvDay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles udvDay.DoubleClick
        ' With at least one selected appointment this acts as Edit, which opens the first one;
        ' otherwise it acts as Add.
        If udvDay.CalendarInfo.SelectedAppointments.Count > 0 Then
            tsbEdit_Click(sender, e)
        Else
            tsbAdd_Click(sender, e)
        End If
    End Sub

    ''' <summary>Opens the selected entry's single attachment, or the entry itself when it has several.</summary>
    Private Sub tsmOpenAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOpenAtt.Click
        wp_OpenAttachment()
        ' wb_OpenForm, set by wp_OpenAttachment, decides whether the entry is also opened for
        ' editing.
        If wb_OpenForm Then tsbEdit_Click(sender, e)
    End Sub

    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        Try
            Using lo_Notes As New frmTimesheetNotes
                ' The notes dialog works on the day's timesheet ID, and the notes are reloaded
                ' after it closes.
                lo_Notes.TimesheetID = wl_TmID
                lo_Notes.ShowDialog()
            End Using
            wp_RetrieveNotes()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnAddAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAtt.Click
        Try
            Using lo_Att As New frmAttachmentTimesheet
                lo_Att.TimesheetID = wl_TmID
                lo_Att.ShowDialog()
            End Using
            ' The grid is refilled before the count and styles are refreshed, so they reflect the
            ' new rows.
            wp_FillAttachment()
            wp_CountAtt()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnViewAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAtt.Click
        wp_ViewAttFile()
    End Sub

    Private Sub btnDelAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAtt.Click
        ' The attachment count is refreshed after each delete; the link and FTP deletes below do
        ' the same.
        wp_DeleteAttFile()
        wp_CountAtt()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        wp_ViewLinkFile()
    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        wp_DeleteLinkFile()
        wp_CountAtt()
    End Sub

    Private Sub btnViewFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        wp_ViewFTP()
    End Sub

    Private Sub btnDeleteFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        wp_DeleteFTPFile()
        ' The FTP list is refilled before the count, so the count reflects the deletion.
        wp_FillFTP()
        wp_CountAtt()
    End Sub

    ''' <summary>Links a file (picked in frmLinkTimesheetDetail) to the day's timesheet; with no timesheet for the day nothing is saved, as for attachments.</summary>
    Private Sub btnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        Try
            ' Column names are passed in the order the loop below reads them by index: 0 is the
            ' path, 1 the name and 2 the notes.
            Dim lo_Links As DataTable = wf_DetailTable("ltmdFilePath", "ltmdFileName", "ltmdNotes")
            Using lo_Link As New frmLinkTimesheetDetail
                lo_Link.LinkDetail = lo_Links
                ' The dialog adds its rows to lo_Links. If it adds none, the loop below inserts
                ' nothing.
                lo_Link.ShowDialog()
            End Using
            For Each ldr_Row As DataRow In lo_Links.Rows
                ' Rows are stored only when the day has a timesheet (wl_TmID > 0). Otherwise they
                ' are dropped without a message once the dialog closes.
                If wl_TmID > 0 Then clsDataStore.Access.InsertStatement("INSERT INTO LinkTimesheet(tmID, ltmFilePath, ltmFileName, ltmNotes) VALUES(?, ?, ?, ?)", New Object() {wl_TmID, ldr_Row(0), ldr_Row(1), ldr_Row(2)})
            Next
            ' The link grid, the attachment count and the grid styles are refreshed whether or not
            ' anything was inserted.
            wp_FillLink()
            wp_CountAtt()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>Sends a file (picked in frmFTPTimesheetDetail) to the day's folder on the FTP server and lists it; with no timesheet for the day nothing is saved, as for attachments.</summary>
    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click
        Try
            Dim lo_Files As DataTable = wf_DetailTable("ftmdFilePath", "ftmdFileName", "ftmdNotes", "ftmdFilesize")
            Using lo_FTP As New frmFTPTimesheetDetail
                lo_FTP.FTPDetail = lo_Files
                lo_FTP.ShowDialog()
            End Using
            For Each ldr_Row As DataRow In lo_Files.Rows
                ' Because of AndAlso, no upload is tried without a timesheet. A row is inserted
                ' only after wf_Upload_File_On_FTP returns True for its local path in column 0.
                If wl_TmID > 0 AndAlso wf_Upload_File_On_FTP(ldr_Row(0)) Then
                    ' Only the name, notes and size (columns 1 to 3) are stored; the local path is
                    ' not.
                    clsDataStore.Access.InsertStatement("INSERT INTO FtpTimesheet(tmID, ftmFileName, ftmNotes, ftmFilesize) VALUES(?, ?, ?, ?)", New Object() {wl_TmID, ldr_Row(1), ldr_Row(2), ldr_Row(3)})
                End If
            Next
            wp_FillFTP()
            wp_CountAtt()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>The table a detail dialog adds its row to; the dialogs keep the text as typed.</summary>
    Private Function wf_DetailTable(ByVal ParamArray Columns() As String) As DataTable
        ' Columns.Add with only a name makes String columns, so even the FTP file size reaches the
        ' insert as text.
        Dim lo_Table As New DataTable
        For Each ls_Column As String In Columns
            lo_Table.Columns.Add(ls_Column)
        Next
        Return lo_Table
    End Function

    ''' <summary>A row clicked in the link, attachment or FTP grid is the one View and Delete work on.</summary>
    Private Sub grdLink_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLink.CellClick
        ' RowIndex is -1 for a header click, which is ignored and leaves the previous pick in
        ' place. The attachment and FTP grids below follow the same rule.
        If e.RowIndex >= 0 Then wl_LinkID = grdLink.Rows(e.RowIndex).Cells("ltmID").Value
    End Sub

    Private Sub grdAttachment_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAttachment.CellClick
        If e.RowIndex >= 0 Then wl_AttID = grdAttachment.Rows(e.RowIndex).Cells("atmID").Value
    End Sub

    Private Sub grdFTP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFTP.CellClick
        If e.RowIndex >= 0 Then wl_FtmID = grdFTP.Rows(e.RowIndex).Cells("ftmID").Value
    End Sub

    ''' <summary>A row clicked in the OT reason grid is the one Edit and Delete work on.</summary>
    Private Sub grdOTReason_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOTReason.CellClick
        ' The picked ortID decides whether btnEditOTRsn_Click edits an existing reason and what
        ' btnDeleteOTRsn_Click removes.
        If e.RowIndex >= 0 Then wl_OTID = grdOTReason.Rows(e.RowIndex).Cells("ortID").Value
    End Sub

    ''' <summary>Adds (from the OT hours link) or edits (the picked row) the day's OT reason.</summary>
    Private Sub btnEditOTRsn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditOTRsn.Click
        Try
            Using lo_OT As New frmOTReason
                lo_OT.TmID = wl_TmID
                lo_OT.OTID = wl_OTID
                lo_OT.OTHrs = wd_OThrs
                ' With a row picked, the dialog is filled from grdOTReason.CurrentRow. With
                ' wl_OTID = 0 it opens empty for a new reason.
                If wl_OTID > 0 Then
                    Dim lr_Row As DataGridViewRow = grdOTReason.CurrentRow
                    lo_OT.OTReason = lr_Row.Cells("ortReason_usrcID").Value
                    lo_OT.Description = lr_Row.Cells("ortDescription").Value.ToString
                    lo_OT.HrsSpent = lr_Row.Cells("ortHours").Value
                End If
                lo_OT.ShowDialog()
            End Using
            ' The grid and the OT reason label are both reloaded, so the label follows the change.
            wp_FillOTReason()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub llOtHrs_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llOtHrs.LinkClicked
        ' Zeroing the pick puts the dialog in add mode, even when a grid row was clicked before.
        wl_OTID = 0
        btnEditOTRsn_Click(sender, e)
    End Sub

    Private Sub btnDeleteOTRsn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOTRsn.Click
        Try
            ' With nothing picked there is nothing to delete, and the handler stops at the
            ' message.
            If wl_OTID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            clsDataStore.Access.DeleteStatement("DELETE FROM OTReasonTimesheet WHERE ortID = ?", New Object() {wl_OTID})
            ' The pick is cleared after the delete, so the next Delete asks for a new selection.
            wl_OTID = 0
            wp_FillOTReason()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>Removes the leave booked on the day (right click on the leave or holiday label).</summary>
    Private Sub tsmiLvDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLvDelete.Click
        wp_DeleteLeave()
        ' The whole day is reshown so the leave and holiday labels follow the deletion.
        wp_ShowDay()
    End Sub

    Private Sub lblAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAtt.Click
        ' Group 3 is selected when FTP is enabled (wb_FTP_Enable), and group 1 otherwise.
        uebMyTimesheet.SelectedGroup = uebMyTimesheet.Groups(If(wb_FTP_Enable, 3, 1))
    End Sub

    Private Sub btnSeeMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeeMore.Click
        ' The menu opens at an offset of 2,2 from the button's top-left corner.
        cmsSeeMore.Show(btnSeeMore, New Point(2, 2))
    End Sub

    Private Sub tsmiApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiApprove.Click
        ' The timesheet approval form is opened once and focused when already open, with no load
        ' mode set.
        If IsNothing(ObjectForm.objfrmApproveTimesheet) Then
            ObjectForm.objfrmApproveTimesheet = New frmApproveTimesheet
            ObjectForm.objfrmApproveTimesheet.MdiParent = BasCommon.ow_Main
            ObjectForm.objfrmApproveTimesheet.Show()
        Else
            ObjectForm.objfrmApproveTimesheet.Focus()
        End If
    End Sub

    Private Sub tsmiLeaveApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeaveApprove.Click
        If IsNothing(ObjectForm.objfrmApproveLeave) Then
            ObjectForm.objfrmApproveLeave = New frmApproveLeave
            ObjectForm.objfrmApproveLeave.MdiParent = BasCommon.ow_Main
            ' The leave approval form's load mode is set before Show, so it is already set when
            ' the form loads.
            ObjectForm.objfrmApproveLeave.LoadAppLeave = 7
            ObjectForm.objfrmApproveLeave.Show()
        Else
            ObjectForm.objfrmApproveLeave.Focus()
        End If
    End Sub

#End Region

End Class
