' Shows a read-only summary of one employee's timesheet day, taking the employee from wl_EmpID,
' the timesheet from wl_TmID and the day from the month calendar's active day. Each routine builds
' a query, either with ClsConditionBuilder or by joining strings, and runs it through
' clsDataStore.Access. The result goes into a form-level field (wl_StatusID, wl_ReqLeave,
' wl_HllID, wl_SEID, wl_LvID and others), a label or a grid. lblHoliday is written both by the
' holiday lookup and by the leave lookup, so whichever runs last decides its text. Grids must be
' bound before the column styling and the attachment count run, because both read the bound
' columns or rows. Each routine shows any error in a message box and returns, so fields set before
' the failure keep their new values.
Partial Public Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form

    '*******************************************************************
    'Form Name  : modRMTimesheetDetail
    'Date       : 16 May 2007
    'Purpose    : This form is used to simply view the timesheet details.
    '             This is part of timesheet data grid.
    '             Form calls as a tab to the project,task designer form  
    '*******************************************************************


    Private Sub wp_GetStatusID()

        ' Finds the Timesheet row for the active day and wl_EmpID, then stores its status in
        ' wl_StatusID and its stmID in wl_stmID. It shows at most one of the three status labels.
        Dim lc_SQLString As String
        Dim lc_cls As New ClsConditionBuilder

        Try
            '====== Remarks Start========
            'Get the status of the timesheet by date and employee ID
            '====== Remarks End========

            Dim lc_Date As String
            ' The day is passed as year, two-digit month and two-digit day text, so any time part
            ' of the active day takes no part in the match.
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lc_SQLString = "SELECT tmStatus_syscID FROM Timesheet"
            lc_cls.BaseQuery = lc_SQLString

            lc_cls.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, _
            wl_EmpID)

            lc_SQLString = lc_cls.GetQuery()
            ' A DBNull result becomes 0, which the check below treats as no status. IIf evaluates
            ' both of its arguments, so GetSingleValue runs a second time to supply the value.
            wl_StatusID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))
            ' With a status of 0 the three labels are hidden.
            If wl_StatusID <> 0 Then
                ' Submitted, Approved and Rejected each show their own label and hide the other
                ' two, so for these statuses exactly one label is visible. Any other nonzero
                ' status hides all three.
                Select Case wl_StatusID
                    Case modLogin.eSysChild.Submitted
                        lblStatus.Visible = True
                        lblStatusApproved.Visible = False
                        lblStatusRejected.Visible = False
                    Case modLogin.eSysChild.Approved
                        lblStatusApproved.Visible = True
                        lblStatus.Visible = False
                        lblStatusRejected.Visible = False
                    Case modLogin.eSysChild.Rejected
                        lblStatusRejected.Visible = True
                        lblStatus.Visible = False
                        lblStatusApproved.Visible = False
                    Case Else
                        lblStatus.Visible = False
                        lblStatusApproved.Visible = False
                        lblStatusRejected.Visible = False
                End Select
            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If

            ' A new builder is created and the same date and employee conditions are added again,
            ' so this lookup targets the same Timesheet row as the status query above.
            lc_cls = New ClsConditionBuilder
            lc_SQLString = "SELECT stmID FROM Timesheet"
            lc_cls.BaseQuery = lc_SQLString

            lc_cls.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, _
            wl_EmpID)

            lc_SQLString = lc_cls.GetQuery()
            ' wl_stmID follows the same rule as wl_StatusID: DBNull becomes 0.
            wl_stmID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))

        Catch ex As Exception
            ' Errors are shown and not rethrown. If the status query fails, wl_stmID keeps
            ' whatever it held before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lc_SQLString = Nothing
        End Try

    End Sub

    Private Sub wp_GetReqLeaveID()

        ' Finds an approved leave request that covers the active day for wl_EmpID and stores its
        ' rlID in wl_ReqLeave.
        Dim lc_str As String
        Dim lc_SQLString As String
        Dim lc_cls As New ClsConditionBuilder

        Try
            '====== Remarks Start========
            'Get the leave details of the timesheet displayed month
            ' Date range is taken from calendar. not from date column
            '====== Remarks End========
            '2423
            lc_str = umvmMonth.CalendarInfo.ActiveDay.Month.Year.YearNumber & "-" & _
          umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber & "-01"

            ' The range below uses the exact active day, so only requests covering that day
            ' qualify.
            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lc_SQLString = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lc_cls.BaseQuery = lc_SQLString

            ' Both comparisons are inclusive, so a one-day request whose from and to dates both
            ' equal the active day still matches.
            lc_cls.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)

            lc_cls.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)

            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, wl_EmpID)

            ' Requests in any status other than Approved are not matched.
            lc_cls.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, modLogin.eSysChild.Approved)
            lc_SQLString = lc_cls.GetQuery()
            wl_ReqLeave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_GetHolID()

        '==============Added(1883)======================

        Dim wc_HolidayName As String
        ' Works in two steps. It takes the employee's holiday list id from Employee, then looks
        ' for an entry in that list dated on the active day. It shows the entry's name in
        ' lblHoliday, or hides the label when there is none.
        Dim lc_SQLString As String
        Dim lc_cls As New ClsConditionBuilder

        Try
            '====== Remarks Start========
            'Get the holiday for the timesheet
            'get holiday ID from employee table
            'get holiday from holitday list
            '====== Remarks End========
            '1883

            'get holiday ID from employee table
            lc_SQLString = "SELECT hlID FROM Employee WHERE empID = " & wl_EmpID
            Dim hlid As Long
            ' A null hlID becomes 0, and the HolidayList query below then filters on hlID = 0.
            hlid = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))

            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            'get holiday from holitday list
            lc_SQLString = "SELECT hllID,hllDate FROM HolidayList"
            lc_cls.BaseQuery = lc_SQLString

            ' Matching on both list id and date means only holidays of the employee's own list
            ' count.
            lc_cls.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, hlid)

            lc_cls.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)

            lc_SQLString = lc_cls.GetQuery()

            ' wl_HllID keeps the entry id for the rest of the form; 0 means the day is not a
            ' holiday for this list.
            wl_HllID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))

            ' Only a positive id makes the label visible. The name comes from a second lookup by
            ' hllID, and a DBNull name becomes an empty string, so the label can be visible with
            ' no text.
            If wl_HllID > 0 Then
                lc_SQLString = "SELECT hllName FROM HolidayList WHERE hllID = " & wl_HllID
                wc_HolidayName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), "", clsDataStore.Access.GetSingleValue(lc_SQLString))
                lblHoliday.Visible = True

                lblHoliday.Text = wc_HolidayName
            Else
                ' Hidden here, but wp_GetLeaveType can show lblHoliday again with a leave name.
                lblHoliday.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '==============End******************==========================

    End Sub


    Private Sub wp_FillOTReason()

        ' Binds grdOTReason to the overtime reason rows of timesheet wl_TmID. The reason name
        ' comes through a left join, so a row whose reason id has no usrChild match still appears,
        ' with an empty name.
        Dim lc_SQLString As String

        Try

            '====== Remarks Start========
            'Loading ortHours in grid fro the timesheet from OTReasonTimesheet
            '====== Remarks End========
            lc_SQLString = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
                                    " FROM OTReasonTimesheet LEFT JOIN usrChild " & _
                                    " ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
                                    " WHERE tmID = " & wl_TmID

            grdOTReason.DataSource = clsDataStore.Access.FillStatement(lc_SQLString)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_FillGrdExp()
        '==============Added(1883)======================
        Dim lc_SQLString As String
        ' Loads the active day's expense lines for wl_EmpID into grdExpense and totals exdAmount
        ' into lblimgExpense. When lines exist, it also looks up the SubmitExpense period covering
        ' the day into wl_SEID.
        Dim lc_cls As New ClsConditionBuilder
        Dim lc_Exp As Double


        Try
            Dim ldr As DataRow

            Dim dt As New DataTable

            lc_Exp = 0

            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")


            ' The select order (expID, type name, amount, description) matches the positions
            ' styled in wp_AddTableStyles. Lines with no Expense row drop out, because expDate and
            ' Expense.empID are then null and fail the equality filters.
            lc_SQLString = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription" & _
                    " FROM (ExpenseDetail LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID) " & _
                    " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "


            lc_cls.BaseQuery = lc_SQLString

            lc_cls.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, wl_EmpID)

            lc_SQLString = lc_cls.GetQuery()


            ' This overload fills the DataTable it is given. That table is bound and also used for
            ' the total and for the first expID below.
            clsDataStore.Access.FillStatement(lc_SQLString, dt)

            grdExpense.DataSource = dt

            ' Sums the amounts of every row. For example, lines of 12.5 and 7.5 give 20.
            For Each ldr In dt.Rows

                lc_Exp = lc_Exp + ldr("exdAmount")

            Next
            ' The label changes only when rows exist; the Else branch further down writes 0 when
            ' the grid is empty.
            If dt.Rows.Count > 0 Then
                lblimgExpense.Text = lc_Exp
            End If


            If grdExpense.RowCount > 0 Then

                Dim expID As Long
                ' Only the first row's expID is checked, and only to decide whether to run the
                ' lookup.
                expID = CLng(dt.Rows(0)("expID"))

                If expID > 0 Then

                    ' The SubmitExpense lookup filters by period and employee only, not by expID.
                    ' The from and to comparisons are inclusive, so a period that starts or ends
                    ' on the active day matches.
                    lc_cls = New ClsConditionBuilder
                    lc_SQLString = "SELECT SEID FROM SubmitExpense"
                    lc_cls.BaseQuery = lc_SQLString

                    lc_cls.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                    ClsConditionBuilder.DataType.DateType, lc_Date)

                    lc_cls.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, lc_Date)

                    lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                    ClsConditionBuilder.DataType.NumericType, wl_EmpID)
                    lc_SQLString = lc_cls.GetQuery()
                    wl_SEID = clsDataStore.Access.GetSingleValue(lc_SQLString)
                End If
            Else

                ' With no rows the label shows 0, and wl_SEID keeps its earlier value.
                lblimgExpense.Text = 0

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub

    Private Sub wp_GetLeaveType()
        ' Reads the leave type and leave id from timesheet wl_TmID and, if there is leave, shows
        ' its name. An approved leave request covering the active day then takes over lblLeave and
        ' lblHoliday.
        Dim wc_LeaveName As String
        Dim lc_SQLString As String
        Dim ln_ReqLeave As Long
        Dim lc_cls As New ClsConditionBuilder

        Try
            '====== Remarks Start========
            'Get the leave details for the timesheet
            '====== Remarks End========
            lblLeaveDisplay.Visible = False  '2206
            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' Clearing lblLeave first means a day without leave shows no text left over from an
            ' earlier day.
            lblLeave.Text = ""
            lc_SQLString = "SELECT lvType_SyscID FROM Timesheet " & _
                            " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            ' wl_LvType and wl_LvID come from two separate queries on the same Timesheet row, and
            ' each turns DBNull into 0.
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), _
            0, clsDataStore.Access.GetSingleValue(lc_SQLString))
            lc_SQLString = "SELECT lvID FROM Timesheet " & _
                           " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), _
            0, clsDataStore.Access.GetSingleValue(lc_SQLString))

            ' Only a nonzero leave id fills the labels. lblLeaveDisplay receives text, but this
            ' method leaves it hidden.
            If wl_LvID <> 0 Then

                lc_SQLString = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                wc_LeaveName = clsDataStore.Access.GetSingleValue(lc_SQLString)
                ' Hour-type leave gets an "(h)" suffix, so a leave named Sick appears as Sick(h).
                If wl_LvType = modLogin.eSysChild.Hour Then
                    lblLeave.Text = wc_LeaveName & "(h)"
                    lblLeaveDisplay.Text = wc_LeaveName & "(h)"
                    lblHoliday.Text = wc_LeaveName & "(h)"
                    lblHoliday.Visible = True
                Else
                    lblLeave.Text = wc_LeaveName
                    lblLeaveDisplay.Text = wc_LeaveName
                    lblHoliday.Text = wc_LeaveName
                    lblHoliday.Visible = True
                End If

            End If

            ' Uses the same approved-request filter as wp_GetReqLeaveID, but keeps the id in the
            ' local ln_ReqLeave rather than in wl_ReqLeave.
            lc_SQLString = "SELECT rlID FROM RequestLeave"
            lc_cls.BaseQuery = lc_SQLString
            lc_cls.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, wl_EmpID)
            lc_cls.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, modLogin.eSysChild.Approved)
            lc_SQLString = lc_cls.GetQuery()
            ln_ReqLeave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))

            ' The leave name is joined through RequestLeave.rlType_usrcID to Leave.lvID. The query
            ' runs even when ln_ReqLeave is 0, but its result is used only for a nonzero id.
            lc_SQLString = "SELECT lvName FROM RequestLeave " & _
                           " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
                           " WHERE rlID = " & ln_ReqLeave
            wc_LeaveName = clsDataStore.Access.GetSingleValue(lc_SQLString)
            ' An approved request takes over lblLeave and lblHoliday, with no "(h)" suffix.
            ' lblLeaveDisplay keeps the text from the timesheet leave.
            If ln_ReqLeave <> 0 Then
                lblLeave.Text = wc_LeaveName
                lblHoliday.Text = wc_LeaveName
                lblHoliday.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub wp_CountAtt()
        '==============Added(1883)===========================
        Dim ln_Count As Long

        ' Counts attachments from grid rows, so the grids must already be filled. With
        ' wb_FTP_Enable only the FTP grid counts.
        Try
            '====== Remarks Start========
            'Count all attachmens ftp as well as local
            '====== Remarks End========

            '2334
            If wb_FTP_Enable = True Then
                ln_Count = grdFTP.RowCount
            Else
                ' Without FTP, local attachments and links are added together; for example, 2
                ' attachments and 3 links show 5.
                ln_Count = CLng(grdAttachment.RowCount) + CLng(grdLink.RowCount)
            End If
            lblAtt.Text = ln_Count


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub

    Private Sub wp_GetExpenseStatus()

        '==============Added(1883)===========================
        Dim lc_SQLString As String
        ' Reads the status of the SubmitExpense row dated exactly on the active day for wl_EmpID
        ' into wl_ExpStsID and sets lblExpStatus from it. wp_ExpStsID instead matches by
        ' submission period.
        Dim lc_cls As New ClsConditionBuilder

        Try
            '====== Remarks Start========
            'Load Expense status into label gets the status from database
            '====== Remarks End========
            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lc_SQLString = "SELECT seStatus_syscID FROM SubmitExpense"
            lc_cls.BaseQuery = lc_SQLString

            lc_cls.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)
            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, _
            wl_EmpID)

            lc_SQLString = lc_cls.GetQuery()
            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lc_SQLString)), 0, clsDataStore.Access.GetSingleValue(lc_SQLString))
            ' Each of the three known statuses shows its own text; 0 or any other value hides the
            ' label.
            If wl_ExpStsID = modLogin.eSysChild.Submitted Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Submitted"

            ElseIf wl_ExpStsID = modLogin.eSysChild.Approved Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Approved"

            ElseIf wl_ExpStsID = modLogin.eSysChild.Rejected Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Rejected"

            Else
                lblExpStatus.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try


    End Sub

    Private Sub wp_ExpStsID()

        '==============Added(1883)===========================
        Dim lc_SQLString As String
        ' Finds a submission whose period covers the active day and whose status is Submitted,
        ' Approved or Rejected, and stores its id in wl_SEID. If one is found, it reads that
        ' status with the same filters and sets lblExpStatus.
        Dim lc_cls As New ClsConditionBuilder
        Dim lc_ExpStsID As Long
        Try
            '====== Remarks Start========
            'load seID
            'if seID > 0 then
            'loading expense to grdExpense
            'get the expense status approve or reject if there is an status
            '====== Remarks End========

            Dim lc_Date As String
            lc_Date = Microsoft.VisualBasic.Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' The status filter sits in the base query's WHERE clause, and the builder's employee
            ' and period conditions are added alongside it.
            lc_SQLString = "SELECT seID FROM SubmitExpense " & _
                            " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & " OR seStatus_syscID = " & eSysChild.Rejected & ")"
            lc_cls.BaseQuery = lc_SQLString

            lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
           ClsConditionBuilder.DataType.NumericType, wl_EmpID)

            lc_cls.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)

            lc_cls.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
            ClsConditionBuilder.DataType.DateType, lc_Date)

            lc_SQLString = lc_cls.GetQuery()
            ' wl_SEID is overwritten here, replacing any value set by wp_FillGrdExp.
            wl_SEID = clsDataStore.Access.GetSingleValue(lc_SQLString)

            ' With no matching submission, lblExpStatus is not touched and keeps its previous
            ' state.
            If wl_SEID <> 0 Then


                lc_cls = New ClsConditionBuilder
                lc_SQLString = "SELECT seStatus_syscID FROM SubmitExpense " & _
                                " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & " OR seStatus_syscID = " & eSysChild.Rejected & ")"
                lc_cls.BaseQuery = lc_SQLString

                lc_cls.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
               ClsConditionBuilder.DataType.NumericType, wl_EmpID)

                lc_cls.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                ClsConditionBuilder.DataType.DateType, lc_Date)

                lc_cls.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                ClsConditionBuilder.DataType.DateType, lc_Date)
                lc_SQLString = lc_cls.GetQuery()
                ' The second query repeats the first query's filters, so its status belongs to a
                ' submission that passed the same checks.
                lc_ExpStsID = clsDataStore.Access.GetSingleValue(lc_SQLString)

                If lc_ExpStsID = eSysChild.Submitted Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"

                ElseIf lc_ExpStsID = eSysChild.Approved Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"

                ElseIf lc_ExpStsID = eSysChild.Rejected Then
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

    Private Sub wp_AddTableStyles()

        ' Sets headers, widths, read-only flags and left alignment by column index, so each grid
        ' must already be bound with at least as many columns as are referenced. The grids are
        ' styled in a fixed order, and an out-of-range index in one grid moves straight to Catch,
        ' so the grids after it keep their default look.
        Try
            '====== Remarks Start========
            'Column widths and names for all datagrids
            '====== Remarks End========
            With grdProjectSummary
                ' Only columns 1 and 2 are shown; column 0 is hidden.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Project Name"
                .Columns(1).Width = 112
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 112
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            With grdTaskSummary

                ' Styled the same way as grdProjectSummary, with the same two widths of 112.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Task Name"
                .Columns(1).Width = 112
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 112
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With


            ' The first two columns are hidden, and the visible path, name and notes columns take
            ' 86 + 80 + 76 = 242 width units.
            With grdLink
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Path"
                .Columns(2).Width = 86
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "File Name"
                .Columns(3).Width = 80

                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Notes"
                .Columns(4).Width = 76
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' Two hidden columns come first, then name and notes at 113 + 112 = 225 width units.
            With grdAttachment

                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Name"
                .Columns(2).Width = 113
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 112
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With


            ' The positions follow the select list in wp_FillOTReason: three hidden columns, then
            ' reason name, description and hours.
            With grdOTReason

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Reason"
                .Columns(3).Width = 120
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Description"
                .Columns(4).Width = 130
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Hrs Spent"
                .Columns(5).Width = 100
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With


            ' The positions follow the select list in wp_FillGrdExp: expID hidden, then type,
            ' amount and description.
            With grdExpense

                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Expense Type"
                .Columns(1).Width = 100
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Amount"
                .Columns(2).Width = 60
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 70
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            '2334
            With grdFTP
                ' Laid out like grdAttachment; wp_CountAtt uses this grid's rows in place of the
                ' attachment and link grids when wb_FTP_Enable is set.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "File Name"
                .Columns(2).Width = 110
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 120
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub


End Class
