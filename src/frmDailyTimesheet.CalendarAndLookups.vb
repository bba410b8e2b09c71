' Marks a month calendar with the selected employee's timesheet dates, holidays and approved
' leave, and fills the per-day panels for the active calendar day: timesheet status, expenses,
' leave name and attachment count. It also opens linked and attached files. The calendar methods
' take the employee id from the current row of the approve-timesheet grid and store it in
' wl_EmpID, and the day methods later read that field. Results also go into other form fields
' (wl_ReqLeave, wl_StatusID, wl_StmID, wl_LvID, wl_SEID, odt_LeaveDate) that these methods share.
' Queries run through clsDataStore.Access, and every method catches its own exceptions and shows
' them in a message box.
Imports System.IO

Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form

    'Implementing Interface for Permission
#Region " Implementing Interface for Permission"
    Implements ITransaction
#End Region

    ''' <summary>
    ''' Bolds every date in the given month and year on which the employee has at least one
    ''' timesheet row.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)       ' purpose : to Make Bold Timesheet Dates
        Dim wdt_Holiday As New DataTable
        Dim wo_DayLook As New Infragistics.Win.Appearance
        Dim wdr_Row As DataRow
        Try
            Dim wstr_Sql As String
            ' With an empty approve grid, wl_EmpID is left as it was, so the query uses whatever
            ' employee was set before.
            If ObjectForm.objfrmApproveTimesheet.grdApp.RowCount > 0 Then
                wl_EmpID = ObjectForm.objfrmApproveTimesheet.grdApp.Item("empID", ObjectForm.objfrmApproveTimesheet.grdApp.CurrentRow.Index).Value
            End If
            ' Group By yields one row per distinct date, so a day with several timesheet entries
            ' is styled once.
            wstr_Sql = (" SELECT TmDate From TimeSheet " & _
                " WHERE Month(TmDate)=" & Mnth & " AND empID=" & wl_EmpID & " AND Year(TmDate)=" & year & " Group By TmDate")
            clsDataStore.Access.FillStatement(wstr_Sql, wdt_Holiday)
            ' All day-of-year looks are cleared first, so bold marks from a month shown earlier
            ' (the same month of another year among them) do not carry over.
            umvmMonth.CalendarLook.DaysOfYearLook.Reset()
            For Each wdr_Row In wdt_Holiday.Rows
                ' One Appearance object is shared by every marked day, so a change to it later
                ' affects all of those days together.
                wo_DayLook.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Dim wdt_TmDate As New Date
                wdt_TmDate = wdr_Row.Item("TmDate")
                UltraCalendarLook1.DaysOfYearLook(wdt_TmDate).Appearance = wo_DayLook
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            wdr_Row = Nothing
            wo_DayLook = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Colours in dark orange the holiday dates in the given month that belong to the holiday list
    ''' linked to the employee.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Long)         ' purpose : to Highlight Holiday
        Dim wstr_Sql As String
        Dim wdt_Holiday As New DataTable
        Try
            If ObjectForm.objfrmApproveTimesheet.grdApp.RowCount > 0 Then
                wl_EmpID = ObjectForm.objfrmApproveTimesheet.grdApp.Item("empID", ObjectForm.objfrmApproveTimesheet.grdApp.CurrentRow.Index).Value
            End If
            ' The employee reaches the holiday dates through Holiday.hlID, which both HolidayList
            ' and Employee carry. Rows are matched on the month number and the employee id.
            wstr_Sql = "SELECT hllDate FROM (HolidayList " & _
                " LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID) " & _
                "LEFT JOIN Employee ON Holiday.hlID = Employee.hlID " & _
                " WHERE MONTH(hllDate) = " & Mnth & " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(wstr_Sql, wdt_Holiday)
            For Each wdr_Row As DataRow In wdt_Holiday.Rows
                UltraCalendarLook1.GetDayLook(wdr_Row.Item("HllDate"), True).Appearance.ForeColor = Color.DarkOrange
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Colours leave in green in two passes: the days of one approved leave request that overlaps
    ''' the month, then the timesheet days that carry a leave id. After that it calls
    ''' wp_GetReqLeaveID.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Long)           ' Purpose :to Highlight Leave Entry
        Dim wstr_Sql As String
        Dim wdt_Leave As New DataTable
        Try
            If ObjectForm.objfrmApproveTimesheet.grdApp.RowCount > 0 Then
                wl_EmpID = ObjectForm.objfrmApproveTimesheet.grdApp.Item("empID", ObjectForm.objfrmApproveTimesheet.grdApp.CurrentRow.Index).Value
            End If

            ' Each month is turned into one number, year*12+month, so a request can span a year
            ' end. For example, a leave from November of year Y to February of Y+1 has keys 12Y+11
            ' and 12Y+14, and December (12Y+12) lies between them, so it matches.
            wstr_Sql = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave " & _
                " WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & " AND rlStatus_syscID = " & eSysChild.Approved & " AND empID = " & wl_EmpID
            ' Only the first value of the first row is kept, so at most one approved request
            ' overlapping this month is expanded by wp_MkLvGreen. This must be set before that
            ' call, because wp_MkLvGreen reads wl_ReqLeave.
            wl_ReqLeave = clsDataStore.Access.GetSingleValue(wstr_Sql)

            Call wp_MkLvGreen()

            ' Timesheet rows with a non-null lvID are leave days recorded on the timesheet itself,
            ' whether or not a request covers them.
            wstr_Sql = "SELECT Tmdate FROM Timesheet " & _
                " WHERE MONTH(tmDate) = " & Mnth & " AND YEAR(Tmdate) = " & year & " AND lvID IS NOT NULL AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(wstr_Sql, wdt_Leave)
            For Each wdr_leave As DataRow In wdt_Leave.Rows
                UltraCalendarLook1.GetDayLook(wdr_leave.Item("Tmdate"), True).Appearance.ForeColor = Color.Green
            Next
            Call wp_GetReqLeaveID()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the active day's expense lines for the employee into grdExpense, shows their total,
    ''' and looks up the expense submission period that covers the day.
    ''' </summary>
    Private Sub wp_FillGrdExp()                                      ' purpose : to fill grid Expense
        Dim wdt_Expense As New DataTable
        Dim wo_ClsCon As New ClsConditionBuilder
        Try
            Dim wstr_CurrDate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            Dim wstr_Sql As String = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription FROM (ExpenseDetail LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID) " & _
                          " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "
            wo_ClsCon.BaseQuery = wstr_Sql

            ' The date is passed as a yyyy-MM-dd string, and the condition builder adds it to the
            ' base query as a date condition.
            wo_ClsCon.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_Sql = wo_ClsCon.GetQuery


            clsDataStore.Access.FillStatement(wstr_Sql, wdt_Expense)
            grdExpense.DataSource = wdt_Expense
            ' Amounts are summed as Double. With no rows, the total label is not set here but in
            ' the Else branch further down, where it becomes 0.
            Dim wl_Amt As Double
            For Each wdr_Row As DataRow In wdt_Expense.Rows
                wl_Amt += wdr_Row.Item("exdAmount")
            Next

            If wdt_Expense.Rows.Count > 0 Then
                lblimgExpense.Text = wl_Amt
            End If
            If grdExpense.RowCount > 0 Then
                ' Only the first row's expID is checked. If it is not positive, wl_SEID keeps its
                ' earlier value.
                Dim wl_ExpID As Long = wdt_Expense.Rows(0).Item("expID")
                If wl_ExpID > 0 Then
                    wo_ClsCon = New ClsConditionBuilder
                    wstr_Sql = "SELECT SEID FROM SubmitExpense"
                    wo_ClsCon.BaseQuery = wstr_Sql
                    ' A submission matches when the active day falls between seFromDate and
                    ' seToDate, both ends included.
                    wo_ClsCon.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
                    wo_ClsCon.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
                    wo_ClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                    wstr_Sql = wo_ClsCon.GetQuery

                    wl_SEID = clsDataStore.Access.GetSingleValue(wstr_Sql)
                End If
            Else
                lblimgExpense.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the status of the employee's timesheet for the active day, shows the matching status
    ''' label, and stores the timesheet's stmID.
    ''' </summary>
    Private Sub wp_GetStatusID()                                        ' Purpose : To Get Timesheet Status 
        Dim wo_ClsCon As New ClsConditionBuilder
        Dim wstr_Sql As String
        Try
            Dim wstr_CurrDate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            wstr_Sql = "SELECT tmStatus_syscID FROM Timesheet"
            wo_ClsCon.BaseQuery = wstr_Sql
            wo_ClsCon.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_Sql = wo_ClsCon.GetQuery
            ' A null status becomes 0. IIf evaluates both of its arguments, so GetSingleValue runs
            ' twice on each call.
            wl_StatusID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))
            ' At 0 (no timesheet for the day) the status labels are hidden.
            If wl_StatusID <> 0 Then
                ' Status 4 shows lblStatus, 6 shows lblStatusApproved and 5 shows
                ' lblStatusRejected. Any other non-zero value hides all three labels.
                If wl_StatusID = 4 Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = 6 Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = 5 Then
                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                Else
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                End If
            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If
            wo_ClsCon = New ClsConditionBuilder
            wstr_Sql = "SELECT stmID FROM Timesheet"
            wo_ClsCon.BaseQuery = wstr_Sql
            wo_ClsCon.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_Sql = wo_ClsCon.GetQuery
            ' A missing or null stmID is stored as 0, which is the same value used when no
            ' timesheet exists for the day.
            wl_StmID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            wstr_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the leave name for the active day. It first uses the timesheet row wl_TmID, then lets
    ''' an approved leave request covering the day overwrite lblLeave and lblHoliday.
    ''' </summary>
    Private Sub wp_GetLeaveType()                                  'purpose : To Get LeaveID
        Dim wstr_Sql, wstr_LvNm, wstr_CurrDate As String
        Dim wl_ReqLvID As Long
        Dim wo_ClsCon As New ClsConditionBuilder
        Try
            ' lblLeaveDisplay is hidden here and only its text is set below, so its visibility
            ' depends on code elsewhere.
            lblLeaveDisplay.Visible = False
            wstr_CurrDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            lblLeave.Text = ""
            wstr_Sql = "SELECT lvType_SyscID FROM Timesheet " & _
                  " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            ' Both lookups use wl_TmID, so this method needs the current timesheet id to be set
            ' first. If no row matches, the leave type and leave id fall back to 0.
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))

            wstr_Sql = "SELECT lvID FROM Timesheet " & _
                      " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))
            If wl_LvID <> 0 Then
                wstr_Sql = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                wstr_LvNm = clsDataStore.Access.GetSingleValue(wstr_Sql)
                ' Leave type 7 adds "(h)" to the name shown in all three labels.
                If wl_LvType = 7 Then
                    lblLeave.Text = wstr_LvNm & "(h)"
                    lblLeaveDisplay.Text = wstr_LvNm & "(h)"
                    lblHoliday.Text = wstr_LvNm & "(h)"
                    lblHoliday.Visible = True
                Else
                    lblLeave.Text = wstr_LvNm
                    lblLeaveDisplay.Text = wstr_LvNm
                    lblHoliday.Text = wstr_LvNm
                    lblHoliday.Visible = True
                End If
            End If
            ' An approved request whose range rlFromDate..rlToDate includes the active day gives
            ' wl_ReqLvID, or 0 if there is none.
            wstr_Sql = "SELECT rlID FROM RequestLeave"
            wo_ClsCon.BaseQuery = wstr_Sql
            wo_ClsCon.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wo_ClsCon.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, , True)
            wstr_Sql = wo_ClsCon.GetQuery
            wl_ReqLvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))

            ' The name query runs even when wl_ReqLvID is 0, but its result is used only when a
            ' request was found. A name found here replaces the timesheet leave name in lblLeave
            ' and lblHoliday, while lblLeaveDisplay keeps the timesheet name.
            wstr_Sql = "SELECT lvName FROM RequestLeave " & _
              " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
              " WHERE rlID = " & wl_ReqLvID
            wstr_LvNm = clsDataStore.Access.GetSingleValue(wstr_Sql)
            If wl_ReqLvID <> 0 Then
                lblLeave.Text = wstr_LvNm
                lblHoliday.Text = wstr_LvNm
                lblHoliday.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' In FTP mode the attachment count is the number of rows in grdFTP. Otherwise it is the
    ''' attachment rows plus the link rows.
    ''' </summary>
    Private Sub wp_CountAtt()                                        'purpose : To Get COunt Of attachment file
        Dim wl_CountAtt As Long
        Try
            If wb_FTP_Enable = True Then
                wl_CountAtt = grdFTP.RowCount
            Else
                wl_CountAtt = grdAttachment.RowCount + grdLink.RowCount
            End If
            lblAtt.Text = wl_CountAtt
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fills odt_LeaveDate with every date of request wl_ReqLeave and colours each of those days
    ''' green and bold.
    ''' </summary>
    Private Sub wp_MkLvGreen()                                      'purpose : TO make leaves Bold
        Dim wstr_Sql As String
        Dim wstr_LvFrmDate As Date
        Try
            ' The day difference excludes the start day, so 1 is added below. For example, a leave
            ' from 1 May to 3 May gives 2, becomes 3, and days 1, 2 and 3 May are marked. A leave
            ' whose from and to dates are the same gives 0 and marks that one day. With no request
            ' (wl_ReqLeave 0) it exits before any day is coloured.
            wstr_Sql = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & "  FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            ' The day count is read before wl_ReqLeave is checked. So when there is no request,
            ' wl_NoOfDays is still overwritten with the query result before the method exits.
            wl_NoOfDays = clsDataStore.Access.GetSingleValue(wstr_Sql)
            If wl_ReqLeave = 0 Then
                Exit Sub
            Else
                wl_NoOfDays += 1
            End If
            ' The start date comes from a separate query. Each later date is the start date plus i
            ' days, so the run crosses month and year ends correctly.
            wstr_Sql = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            wstr_LvFrmDate = clsDataStore.Access.GetSingleValue(wstr_Sql)
            ' odt_LeaveDate is rebuilt on every call, so it holds only the dates of the most
            ' recent request.
            odt_LeaveDate = New DataTable
            odt_LeaveDate.Columns.Add.ColumnName = "Date"
            odt_LeaveDate.Columns("Date").DataType = GetType(Date)
            For i As Integer = 0 To wl_NoOfDays - 1
                Dim wdr_Leave As DataRow
                wdr_Leave = odt_LeaveDate.NewRow
                wdr_Leave.Item("Date") = wstr_LvFrmDate.AddDays(i)
                odt_LeaveDate.Rows.Add(wdr_Leave)
            Next
            If odt_LeaveDate.Rows.Count > 0 Then
                For Each wdr_LvDate As DataRow In odt_LeaveDate.Rows
                    UltraCalendarLook1.GetDayLook(wdr_LvDate.Item("Date"), True).Appearance.ForeColor = Color.Green
                    UltraCalendarLook1.GetDayLook(wdr_LvDate.Item("Date"), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file named in the current grdLink row, using its stored path as it is. An empty
    ''' grid or a path that no longer exists only shows a message.
    ''' </summary>
    Private Sub wp_ViewLinkFile()                                   'purpose : To view Link file
        Dim wstr_SourceFile As String
        Try
            If grdLink.RowCount = 0 Then
                MsgBox(" Please select file to view.", MsgBoxStyle.Exclamation, "TimeTracker")
                Exit Sub
            End If
            If grdLink.RowCount > 0 Then
                ' ltmFilePath is taken as a full path, and Process.Start is given that path
                ' directly.
                wstr_SourceFile = grdLink.CurrentRow.Cells("ltmFilePath").Value
                If File.Exists(wstr_SourceFile) Then
                    Process.Start(wstr_SourceFile)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the current attachment from a local temp copy, copying it from the DMS folder the
    ''' first time it is viewed.
    ''' </summary>
    Private Sub wp_ViewAttFile()                                 'purpose : To view Attach file.
        Dim wstr_path, wstr_SourceFile As String
        Try
            If Not grdAttachment.RowCount = 0 Then
                wstr_path = wf_ReadIni_DMSPath()
                If Not Directory.Exists(wstr_path) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "TimeTracker")
                    Exit Sub
                End If
                ' When wl_TmID is 0 or less, nothing happens and no message is shown.
                If wl_TmID > 0 Then
                    wstr_SourceFile = wf_ReadIni_DMSPath() & "\TimeTracker_DMS\Timesheet\" & wl_TmID & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value
                    Dim wstr_TempFolder As String = gs_TempDMSFolder & "\Timesheet\" & wl_TmID
                    If Not Directory.Exists(wstr_TempFolder) Then Directory.CreateDirectory(wstr_TempFolder)
                    ' Once a temp copy exists, it is opened as it is and the DMS file is not
                    ' copied again. If the source is missing, File.Copy throws and the Catch shows
                    ' the error.
                    If File.Exists(wstr_TempFolder & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value) Then
                        Process.Start(wstr_TempFolder & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value)
                    Else
                        File.Copy(wstr_SourceFile, wstr_TempFolder & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value)
                        Process.Start(wstr_TempFolder & "\" & grdAttachment.CurrentRow.Cells("atmFileName").Value)
                    End If
                End If
            Else
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "TimeTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the status of the employee's expense submission dated on the active day, matched on
    ''' seDate only.
    ''' </summary>
    Private Sub wp_GetExpenseStatus()                               'purpose: To Get Expense Status
        Dim wo_ClsCon As New ClsConditionBuilder
        Dim wstr_Sql As String
        Try
            Dim wstr_CurrDate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            wstr_Sql = "SELECT seStatus_syscID FROM SubmitExpense"
            wo_ClsCon.BaseQuery = wstr_Sql
            wo_ClsCon.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_CurrDate, , True)
            wo_ClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_Sql = wo_ClsCon.GetQuery
            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_Sql)), 0, clsDataStore.Access.GetSingleValue(wstr_Sql))
            ' Values 4, 6 and 5 set the label text to Submitted, Approved and Rejected. Null gives
            ' 0, and 0 or any other value hides the label.
            If wl_ExpStsID = 4 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Submitted"
            ElseIf wl_ExpStsID = 6 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Approved"
            ElseIf wl_ExpStsID = 5 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Rejected"
            Else
                lblExpStatus.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
