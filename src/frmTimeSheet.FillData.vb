' Loads the timesheet form's data for the active calendar day and month, and shows it in labels,
' grids and calendar day appearances. Most routines read the active day from umvmMonth and format
' it as yyyy-MM-dd. They then build a query, often by setting a ClsConditionBuilder's BaseQuery,
' adding conditions and reading GetQuery, and run it through clsDataStore.Access. Results also go
' into form-level fields such as wl_HllID, wl_SEID, wl_LvType, wl_LvID, wl_ExpStsID, wl_NoOfDays,
' odt_LeaveDate and wb_CanEdit, which other code of the form can read. Several routines rely on
' wl_TmID, wl_ReqLeave or wl_subTmsID being set before the call, and each routine catches any
' exception and shows its message in a critical TimeTracker message box instead of passing it on.
Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form

    ':::: DataTable

    ':::: Long

    ':::: String

    ':::: Boolean

#Region "FillData ..."

    ''' <summary>
    ''' Finds the employee's holiday list ID, then the entry of that list whose date equals the
    ''' active day. The entry's ID goes into wl_HllID and its name into a visible lblHoliday; with
    ''' no match the label is hidden. Because wp_GetLeaveType also writes lblHoliday, whichever of
    ''' the two runs last decides the label.
    ''' </summary>
    Private Sub wp_GetHolID()
        Dim qu_String As String
        Dim llEmpWHID As Long
        Dim lw_hlID As String
        Dim oSelectCondition As New ClsConditionBuilder

        Try

            qu_String = "SELECT hlID FROM Employee WHERE empID = " & gl_EmpID

            ' A null hlID on the employee row becomes 0, so the holiday lookup below then runs
            ' against list 0.
            llEmpWHID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            ' The date string is handed to the condition builder with DateType, so the builder,
            ' not this code, decides how it is quoted in SQL.
            Dim modifiedDate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            qu_String = "SELECT hllID,hllDate FROM HolidayList"
            oSelectCondition.BaseQuery = qu_String

            oSelectCondition.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, llEmpWHID, Nothing, True)
            oSelectCondition.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, modifiedDate, Nothing, True)

            qu_String = oSelectCondition.GetQuery



            ' A DBNull result becomes 0, which the check below treats as no holiday on this day.
            wl_HllID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            If wl_HllID > 0 Then


                qu_String = "SELECT hllName FROM HolidayList WHERE hllID = " & wl_HllID
                ' A null holiday name shows as an empty but visible label.
                lw_hlID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), "", clsDataStore.Access.GetSingleValue(qu_String))
                lblHoliday.Visible = True
                lblHoliday.Text = lw_hlID

            Else
                lblHoliday.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Paints every holiday of the employee's list that falls in the active month pink with black
    ''' text on umvmMonth. The filter compares MONTH(hllDate) with the month number only, without
    ''' any year condition.
    ''' </summary>
    Private Sub wp_GetHolidaysInMonth()
        Dim ls_Month As String
        Dim qu_String As String
        Dim ltb_HolidayInMonth As New DataTable
        Dim lDrv_StartRegular As DataRow
        Try

            ' MonthNumber is stored as text and concatenated into the query, so March gives "3".
            ls_Month = umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber

            qu_String = "SELECT hlID FROM Employee WHERE empID = " & gl_EmpID
            Dim ll_EmpHlID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            qu_String = "SELECT hllDate FROM HolidayList WHERE MONTH(hllDate) = " & ls_Month & _
                        " AND hlID = " & ll_EmpHlID

            clsDataStore.Access.FillStatement(qu_String, ltb_HolidayInMonth)

            For Each lDrv_StartRegular In ltb_HolidayInMonth.Rows

                ' The HllDate column is read by name for both colour settings, so each listed date
                ' gets both the back and fore colour.
                Me.umvmMonth.CalendarLook.GetDayLook(lDrv_StartRegular.Item("HllDate"), True).Appearance.BackColor = Color.Pink
                Me.umvmMonth.CalendarLook.GetDayLook(lDrv_StartRegular.Item("HllDate"), True).Appearance.ForeColor = Color.Black
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the notes of timesheet wl_TmID into uteNotes, showing an empty box when the column is
    ''' null.
    ''' </summary>
    Private Sub wp_RetrieveNotes()
        Dim qu_String As String
        Dim ls_Notes As String

        Try

            qu_String = "SELECT tmNotes FROM Timesheet WHERE tmID = " & wl_TmID
            ls_Notes = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), "", clsDataStore.Access.GetSingleValue(qu_String))
            uteNotes.Text = ls_Notes

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdOTReason to the overtime reason rows of timesheet wl_TmID.
    ''' </summary>
    Private Sub wp_FillOTReason()
        Dim qu_String As String

        ' -Query to get OT Reason 
        Try

            ' The LEFT JOIN keeps reason rows whose ortReason_usrcID has no usrChild match, and
            ' usrcName is then null for them.
            qu_String = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
                         " FROM OTReasonTimesheet LEFT JOIN usrChild " & _
                         " ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
                         " WHERE tmID = " & wl_TmID

            grdOTReason.DataSource = clsDataStore.Access.FillStatement(qu_String)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the expense lines of the active day for the employee into grdExpense and puts their
    ''' total in lblimgExpense. When the grid has rows, it also stores in wl_SEID the SubmitExpense
    ''' record whose period covers the day.
    ''' </summary>
    Private Sub wp_FillGrdExp()
        Dim ltb_Exp As New DataTable
        Dim ldr_Row As DataRow
        Dim lo_SelectCondition As New ClsConditionBuilder
        Dim ll_ExpID As Long
        Dim qu_String As String
        Dim ldb_TotalExp As Double
        Dim ls_ModifiedDate As String

        Try
            ls_ModifiedDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            qu_String = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription" & _
                        " FROM (ExpenseDetail LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID) " & _
                        " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "

            lo_SelectCondition.BaseQuery = qu_String

            lo_SelectCondition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
            lo_SelectCondition.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)


            qu_String = lo_SelectCondition.GetQuery

            clsDataStore.Access.FillStatement(qu_String, ltb_Exp)
            ' The same DataTable is both the grid source and the input of the total below.
            grdExpense.DataSource = ltb_Exp


            ' ldb_TotalExp starts at the Double default 0 and adds each exdAmount, so amounts 12.5
            ' and 7.5 show as 20.
            For Each ldr_Row In ltb_Exp.Rows
                ldb_TotalExp = ldb_TotalExp + ldr_Row.Item("exdAmount")
            Next

            If ltb_Exp.Rows.Count > 0 Then
                lblimgExpense.Text = ldb_TotalExp
            End If

            ' This tests the grid's RowCount rather than the table; with no rows the Else branch
            ' sets the label to 0.
            If grdExpense.RowCount > 0 Then
                ' Only the first row's expID is read; all rows already share the same date and
                ' employee filter.
                ll_ExpID = ltb_Exp.Rows(0).Item("expID")
                If ll_ExpID > 0 Then
                    lo_SelectCondition = New ClsConditionBuilder

                    qu_String = "SELECT SEID FROM SubmitExpense"

                    lo_SelectCondition.BaseQuery = qu_String

                    ' The two conditions together select a submission period with seFromDate <=
                    ' day <= seToDate.
                    lo_SelectCondition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
                    lo_SelectCondition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
                    lo_SelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                    qu_String = lo_SelectCondition.GetQuery

                    wl_SEID = clsDataStore.Access.GetSingleValue(qu_String)
                End If
            Else
                lblimgExpense.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Works out the leave shown for the active day in two stages. First it reads the leave type
    ''' and leave ID of timesheet wl_TmID into wl_LvType and wl_LvID and shows the leave name. Then,
    ''' if an approved RequestLeave of the employee covers the day, that request's leave name
    ''' overwrites lblLeave and lblHoliday.
    ''' </summary>
    Private Sub wp_GetLeaveType()
        Dim qu_String As String
        Dim ls_LvID As String
        Dim ll_RqLeID As Long
        Dim lo_SelectCondition As New ClsConditionBuilder
        Dim ls_ModifiedDate As String

        Try

            ' lblLeaveDisplay is hidden and lblLeave cleared at the start, so text from a
            ' previously viewed day does not stay. Nothing below makes lblLeaveDisplay visible
            ' again.
            lblLeaveDisplay.Visible = False

            ls_ModifiedDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lblLeave.Text = ""
            qu_String = "SELECT lvType_SyscID FROM Timesheet  WHERE tmID = " & wl_TmID & " AND EmpID = " & gl_EmpID
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            qu_String = "SELECT lvID FROM Timesheet  WHERE tmID = " & wl_TmID & " AND EmpID = " & gl_EmpID
            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            ' A leave ID of 0 (also the result for null) means no timesheet leave, and the labels
            ' stay as reset above.
            If wl_LvID = 0 Then
            Else
                qu_String = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                ls_LvID = clsDataStore.Access.GetSingleValue(qu_String)
                ' When the leave type equals 7, each label gets an "(h)" suffix after the leave
                ' name.
                If wl_LvType = 7 Then
                    lblLeave.Text = ls_LvID & "(h)"
                    lblLeaveDisplay.Text = ls_LvID & "(h)"
                    lblHoliday.Text = ls_LvID & "(h)"
                    lblHoliday.Visible = True
                Else
                    lblLeave.Text = ls_LvID
                    lblLeaveDisplay.Text = ls_LvID
                    lblHoliday.Text = ls_LvID
                    lblHoliday.Visible = True
                End If
                ' The delete menu item is only shown here, never hidden, so it keeps any
                ' visibility set elsewhere when there is no leave.
                tsmiLvDelete.Visible = True
            End If
            qu_String = "SELECT rlID FROM RequestLeave"

            lo_SelectCondition.BaseQuery = qu_String

            lo_SelectCondition.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
            lo_SelectCondition.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
            lo_SelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ' Only requests whose status equals eSysChild.Approved count for the day.
            lo_SelectCondition.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)

            qu_String = lo_SelectCondition.GetQuery

            ll_RqLeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            ' The name query runs even when no request was found; its result is used only when
            ' ll_RqLeID is nonzero.
            qu_String = "SELECT lvName FROM RequestLeave " & _
                        " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
                        " WHERE rlID = " & ll_RqLeID
            ls_LvID = clsDataStore.Access.GetSingleValue(qu_String)

            ' An approved request overrides lblLeave and lblHoliday but not lblLeaveDisplay, and
            ' it never adds the "(h)" suffix.
            If ll_RqLeID <> 0 Then
                lblLeave.Text = ls_LvID
                lblHoliday.Text = ls_LvID
                lblHoliday.Visible = True
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the attachment count in lblAtt. With wb_FTP_Enable it is the FTP grid's row count;
    ''' otherwise it is the attachment grid rows plus the link grid rows, so 3 attachments and 2
    ''' links show 5.
    ''' </summary>
    Private Sub wp_CountAtt()
        Dim ll_AttCount As Long
        Dim ll_LinkCount As Long

        Try
            Dim II As Int32 = 0

            If wb_FTP_Enable = True Then
                ll_AttCount = grdFTP.RowCount
            Else
                ' Each loop adds one per row, so it equals that grid's Rows.Count, and an empty
                ' grid adds 0.
                For II = 0 To grdAttachment.Rows.Count - 1
                    ll_AttCount = ll_AttCount + 1
                Next
                For II = 0 To grdLink.Rows.Count - 1
                    ll_LinkCount = ll_LinkCount + 1
                Next
                ll_AttCount = ll_AttCount + ll_LinkCount
            End If

            lblAtt.Text = ll_AttCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Builds odt_LeaveDate with one row for each day of leave request wl_ReqLeave, ends included,
    ''' and marks those days green and bold in UltraCalendarLook1.
    ''' </summary>
    Private Sub wp_MkLvGreen()
        Dim qu_String As String
        Dim ll_Counter As Integer
        Dim wd_FromDate As Date
        Dim wd_LeaFromDate As Date
        Dim ldr_Row As DataRow


        Try
            ' get request leave's No day 
            qu_String = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & _
                    " FROM RequestLeave WHERE rlID = " & wl_ReqLeave

            ' ClsFieldParser supplies the database-specific expression for the day difference
            ' between rlFromDate and rlToDate.
            wl_NoOfDays = clsDataStore.Access.GetSingleValue(qu_String)

            If wl_NoOfDays = 0 Then

            End If

            ' Adding 1 counts both ends: a one-day request has difference 0 and gives 1 row, and
            ' three consecutive days give difference 2 and 3 rows.
            wl_NoOfDays = wl_NoOfDays + 1
            ' get Start DateFrom FROM RequestLeave
            qu_String = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_ReqLeave

            wd_FromDate = clsDataStore.Access.GetSingleValue(qu_String)
            wd_LeaFromDate = wd_FromDate

            ' The table is rebuilt on each call, replacing the dates of any earlier request.
            odt_LeaveDate = New DataTable
            odt_LeaveDate.Columns.Add().ColumnName = "Date"
            odt_LeaveDate.Columns.Item("Date").DataType = GetType(DateTime)

            ' The counter starts at 0, so the first row is rlFromDate itself and the last is
            ' rlFromDate plus wl_NoOfDays - 1.
            For ll_Counter = 0 To wl_NoOfDays - 1
                Dim ldr_newRow As DataRow
                ldr_newRow = odt_LeaveDate.NewRow
                ldr_newRow.Item("Date") = wd_LeaFromDate.AddDays(ll_Counter)
                odt_LeaveDate.Rows.Add(ldr_newRow)
            Next

            If odt_LeaveDate.Rows.Count > 0 Then
                For Each ldr_Row In odt_LeaveDate.Rows
                    UltraCalendarLook1.GetDayLook(ldr_Row.Item("Date"), True).Appearance.ForeColor = Color.Green
                    UltraCalendarLook1.GetDayLook(ldr_Row.Item("Date"), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Colours red, in UltraCalendarLook1, the dates of this employee's timesheets that belong to
    ''' submission wl_subTmsID and have status RejectlbySupervisor.
    ''' </summary>
    Private Sub wp_MkRjRed()
        Dim qu_String As String
        Dim ltb_Tms As New DataTable
        Dim ldr_Row As DataRow

        Try

            qu_String = "SELECT tmDate FROM Timesheet " & _
                      " WHERE stmID = " & wl_subTmsID & " AND tmStatus_syscID = " & eSysChild.RejectlbySupervisor & " AND empID = " & gl_EmpID

            clsDataStore.Access.FillStatement(qu_String, ltb_Tms)

            For Each ldr_Row In ltb_Tms.Rows
                UltraCalendarLook1.GetDayLook(ldr_Row.Item("tmDate"), True).Appearance.ForeColor = Color.Red
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the status of the employee's SubmitExpense record whose seDate equals the active day
    ''' and stores it in wl_ExpStsID. lblExpStatus is then set to match it.
    ''' </summary>
    Private Sub wp_GetExpenseStatus()
        Dim qu_String As String
        Dim lw_stsID As Long
        Dim lo_SelectCondition As New ClsConditionBuilder
        Dim ls_ModifiedDate As String

        Try
            ls_ModifiedDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            qu_String = "SELECT seStatus_syscID FROM SubmitExpense"

            lo_SelectCondition.BaseQuery = qu_String

            lo_SelectCondition.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
            lo_SelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            qu_String = lo_SelectCondition.GetQuery

            ' A null status becomes 0, which falls into the Else branch and hides the label.
            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(qu_String)), 0, clsDataStore.Access.GetSingleValue(qu_String))

            ' Only Submitted, Approved and Reject show the label; any other status hides it.
            If wl_ExpStsID = eSysChild.Submitted Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Submitted"
            ElseIf wl_ExpStsID = eSysChild.Approved Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Approved"
            ElseIf wl_ExpStsID = eSysChild.Reject Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Rejected"
            Else
                lblExpStatus.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Finds the employee's SubmitExpense period covering the active day whose status is Submitted,
    ''' Approved or Reject, stores its ID in wl_SEID and shows that status in lblExpStatus. Unlike
    ''' wp_GetExpenseStatus, it matches by the seFromDate to seToDate range, not by an exact seDate,
    ''' and it leaves wl_ExpStsID untouched.
    ''' </summary>
    Private Sub wp_ExpStsID()
        Dim qu_String As String
        Dim lw_stsID As Long
        Dim lo_SelectCondition As New ClsConditionBuilder
        Dim ls_ModifiedDate As String

        Try
            ls_ModifiedDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' The status filter is written into the base query's WHERE clause, and the builder
            ' then adds the employee and date conditions to it.
            qu_String = "SELECT seID FROM SubmitExpense " & _
                        " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & _
                        " OR seStatus_syscID = " & eSysChild.Reject & ")"

            lo_SelectCondition.BaseQuery = qu_String

            lo_SelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_SelectCondition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
            lo_SelectCondition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)

            qu_String = lo_SelectCondition.GetQuery

            wl_SEID = clsDataStore.Access.GetSingleValue(qu_String)

            ' When wl_SEID is 0 the label is left exactly as it was before the call.
            If wl_SEID = 0 Then
            Else
                ' A new builder is needed because the previous one already holds the first query's
                ' base and conditions.
                lo_SelectCondition = New ClsConditionBuilder
                qu_String = "SELECT seStatus_syscID FROM SubmitExpense " & _
                        " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & _
                        " OR seStatus_syscID = " & eSysChild.Reject & ")"

                lo_SelectCondition.BaseQuery = qu_String

                lo_SelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                lo_SelectCondition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)
                lo_SelectCondition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)

                qu_String = lo_SelectCondition.GetQuery

                lw_stsID = clsDataStore.Access.GetSingleValue(qu_String)

                If lw_stsID = eSysChild.Submitted Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"
                ElseIf lw_stsID = eSysChild.Approved Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"
                ElseIf lw_stsID = eSysChild.Reject Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Rejected"
                Else
                    lblExpStatus.Visible = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets wb_CanEdit for the active day from the employee's approved forgot-timesheet requests
    ''' for that date. A request allows editing when its modified date is empty or, compared as a
    ''' yyyy-MM-dd string, equals gdt_SQLDate. With no matching request the flag stays False. With
    ''' several rows, the last row read decides both wb_CanEdit and ws_ForogotTmsDate.
    ''' </summary>
    Private Sub wp_ForgotTmsDate()
        Dim ldr_Row As DataRow
        Dim qu_String As String
        Dim ls_SQLDate As String
        Dim ls_ModifiedDate As String
        Dim ls_Date As String
        Dim oSelectCondition As New ClsConditionBuilder

        Try

            wb_CanEdit = False
            ' Clear removes the rows left from a previous call before the table is refilled.
            odt_FrtTms.Clear()

            ' Both dates are formatted to yyyy-MM-dd so the comparison below ignores the time of
            ' day.
            ls_SQLDate = Format(gdt_SQLDate, "yyyy-MM-dd")
            ls_ModifiedDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            qu_String = "SELECT ftrID,empID,ftrTimesheetDate,ftrModifiedDate " & _
                    " FROM ForgotTimesheetRequest " & _
                    " WHERE ftrStatus_SyscID = " & eSysChild.Approved & ""

            oSelectCondition.BaseQuery = qu_String

            oSelectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            oSelectCondition.Add("ftrTimesheetDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_ModifiedDate, Nothing, True)


            qu_String = oSelectCondition.GetQuery

            clsDataStore.Access.FillStatement(qu_String, odt_FrtTms)

            For Each ldr_Row In odt_FrtTms.Rows
                ' A null timesheet date is stored as an empty string.
                ws_ForogotTmsDate = IIf(IsDBNull(ldr_Row.Item("ftrTimesheetDate")), "", ldr_Row.Item("ftrTimesheetDate"))

                If IsDBNull(ldr_Row.Item("ftrModifiedDate")) Then
                    ls_Date = ""
                Else
                    ls_Date = Format(ldr_Row.Item("ftrModifiedDate"), "yyyy-MM-dd")
                End If

                ' An empty modified date (null in the row) allows editing.
                If ls_Date = "" Then
                    wb_CanEdit = True
                ElseIf ls_Date = ls_SQLDate Then
                    wb_CanEdit = True
                Else
                    wb_CanEdit = False
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
