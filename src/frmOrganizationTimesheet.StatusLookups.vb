' For one employee (wl_EmpID) and the day selected in the umvmMonth calendar, these members look
' up timesheet, leave, holiday, overtime and expense records and show them in status labels and
' grids. Most lookups format the active day as yyyy-MM-dd and add equality or date-range
' conditions through ClsConditionBuilder. They then read one value with
' clsDataStore.Access.GetSingleValue, mapping DBNull to 0 or an empty string. Results go into
' form-level fields such as wl_StatusID, wl_stmID, wl_HllID, wl_LvID and wl_SEID, so wl_EmpID and,
' for tmID-keyed queries, wl_TmID must be set before these are called. wp_GetHolID and
' wp_GetLeaveType both write lblHoliday, and wp_GetExpenseStatus and wp_ExpStsID can both write
' lblExpStatus, so the later call decides what shows. Each method reports exceptions in a message
' box and returns without rethrowing.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Partial Public Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form
	Implements IMaster
#Region " Member Variables "
    ''' <summary>
    ''' Holds the SubmitExpense ID for the active day, and 0 means none matched. wp_ExpStsID always
    ''' overwrites it. wp_FillGrdExp sets it only when the day has expense rows with a positive
    ''' expID, so an earlier value can remain otherwise.
    ''' </summary>
    Private wl_SEID As Long
    ''' <summary>
    ''' Status code read by wp_GetExpenseStatus. 4, 6 and 5 select the Submitted, Approved and
    ''' Rejected captions, and any other value, including 0, hides lblExpStatus.
    ''' </summary>
    Private wl_ExpStsID As Long
    ''' <summary>
    ''' When True, wp_CountAtt counts only grdFTP rows instead of attachment plus link rows. As a
    ''' Boolean field it starts False.
    ''' </summary>
    Private wb_FTP_Enable As Boolean
#End Region

    ''' <summary>
    ''' Reads the timesheet status and stmID for the employee on the active day, then shows at most
    ''' one of the three status labels.
    ''' </summary>
    Private Sub wp_GetStatusID()

        Dim ls_SQL As String
        Dim ls_EffectiveDate As String
        Dim lo_condition As New ClsConditionBuilder

        Try
            ' Every date condition in these methods is built from this yyyy-MM-dd text, so all
            ' date lookups share one format.
            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            'Get Status ID (eg. Approved,Rejected,Saved...)... start
            ls_SQL = "SELECT tmStatus_syscID FROM Timesheet"
            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_SQL = lo_condition.GetQuery

            ' IIf evaluates all of its arguments, so GetSingleValue runs twice here. A DBNull from
            ' the first run becomes 0, which falls to the branch that hides all three labels.
            wl_StatusID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
            'Get Status ID (eg. Approved,Rejected,Saved...)... end

            If wl_StatusID <> 0 Then

                ' Status 4 shows lblStatus, 6 shows lblStatusApproved and 5 shows
                ' lblStatusRejected. Each case hides the other two, and any other code hides all
                ' three, so no more than one label is ever visible.
                Select Case wl_StatusID
                    Case 4
                        lblStatus.Visible = True
                        lblStatusApproved.Visible = False
                        lblStatusRejected.Visible = False
                    Case 6
                        lblStatusApproved.Visible = True
                        lblStatus.Visible = False
                        lblStatusRejected.Visible = False
                    Case 5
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

            ' A new builder starts the second query without the conditions already added for the
            ' status query.
            lo_condition = New ClsConditionBuilder
            ls_SQL = "SELECT stmID FROM Timesheet"
            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_SQL = lo_condition.GetQuery
            ' Uses the same date and employee filter as the status lookup above, so wl_stmID and
            ' wl_StatusID describe the same day's timesheet. DBNull becomes 0.
            wl_stmID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

        Catch ex As Exception
            ' The error is shown and swallowed. Labels keep whatever visibility was set before the
            ' failure, and wl_stmID is not updated.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Looks for an approved leave request whose date range contains the active day and stores the
    ''' returned value in wl_ReqLeave, with DBNull mapped to 0.
    ''' </summary>
    Private Sub wp_GetReqLeaveID()

        Dim ls_SQL As String
        Dim ls_EffectiveDate As String
        Dim ls_FirstDateMonth As String

        Dim lo_condition As New ClsConditionBuilder
        Try
            ls_FirstDateMonth = umvmMonth.CalendarInfo.ActiveDay.Month.Year.YearNumber & "-" & umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber & "-01"

            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lo_condition.BaseQuery = ls_SQL
            ' Both bounds are inclusive because rlToDate >= day and rlFromDate <= day. A request
            ' running from day 3 to day 5 matches active days 3, 4 and 5.
            lo_condition.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            lo_condition.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, , True)
            ls_SQL = lo_condition.GetQuery

            wl_ReqLeave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the employee's holiday list and checks whether the active day appears in it. The
    ''' result goes into wl_HllID, and lblHoliday shows the holiday name when one is found.
    ''' </summary>
    Private Sub wp_GetHolID()

        Dim ls_SQL As String
        Dim ls_HolName As String
        Dim ll_hlID As Long
        Dim ls_EffectiveDate As String
        Dim lo_condition As New ClsConditionBuilder
        Try
            'Implement holiday from Holiday List.. start
            ls_SQL = "SELECT hlID FROM Employee WHERE empID = " & wl_EmpID
            ' An employee whose hlID is DBNull gets 0 here, and the HolidayList query below then
            ' filters on hlID = 0.
            ll_hlID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_SQL = "SELECT hllID,hllDate FROM HolidayList"
            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ll_hlID, , True)
            lo_condition.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            ls_SQL = lo_condition.GetQuery

            wl_HllID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ' Only a positive ID counts as a holiday, and anything else hides lblHoliday.
            ' wp_GetLeaveType can later show the label again with a leave name.
            If wl_HllID > 0 Then
                ls_SQL = "SELECT hllName FROM HolidayList WHERE hllID = " & wl_HllID
                ' A DBNull name gives an empty caption while the label is still made visible.
                ls_HolName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

                lblHoliday.Visible = True
                lblHoliday.Text = ls_HolName
            Else
                lblHoliday.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Binds grdOTReason to the overtime reasons of timesheet wl_TmID. The LEFT JOIN keeps a reason
    ''' row even when its usrcID has no usrChild match, and usrcName is then empty.
    ''' wp_AddTableStyles indexes the six selected columns in this order.
    ''' </summary>
    Private Sub wp_FillOTReason()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
                        " FROM OTReasonTimesheet LEFT JOIN usrChild " & _
                        " ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
                        " WHERE tmID = " & wl_TmID
            grdOTReason.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Fills grdExpense with the employee's expense details for the active day and totals the
    ''' amounts into lblimgExpense. When rows exist, it also looks up the SubmitExpense period that
    ''' covers the day.
    ''' </summary>
    Private Sub wp_FillGrdExp()

        Dim ls_SQL As String
        Dim ld_Expense As Double
        Dim dtExpense As New DataTable
        Dim lr_Row As DataRow
        Dim wl_expID As Long
        Dim ls_EffectiveDate As String
        Dim lo_condition As New ClsConditionBuilder

        Try

            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' Joins ExpenseDetail to Expense for the date and employee filters, and to usrChild
            ' for the type name. The column order expID, usrcName, exdAmount, exdDescription is
            ' what wp_AddTableStyles hides and labels by index.
            ls_SQL = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription FROM (ExpenseDetail " & _
                      "LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)  " & _
                      "LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "

            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_SQL = lo_condition.GetQuery

            clsDataStore.Access.FillStatement(ls_SQL, dtExpense)
            grdExpense.DataSource = dtExpense
            ' Sums exdAmount over all returned rows. For example, amounts 12.5 and 7.5 give 20 in
            ' lblimgExpense.
            For Each lr_Row In dtExpense.Rows
                ld_Expense = ld_Expense + lr_Row("exdAmount")
            Next

            If dtExpense.Rows.Count > 0 Then
                lblimgExpense.Text = ld_Expense
            End If

            ' Tests the grid bound just above. Only the first row's expID decides whether the
            ' submission lookup runs.
            If grdExpense.RowCount > 0 Then
                wl_expID = dtExpense.Rows(0)("expID")
                If wl_expID > 0 Then
                    lo_condition = New ClsConditionBuilder
                    ls_SQL = "SELECT SEID FROM SubmitExpense"
                    lo_condition.BaseQuery = ls_SQL
                    lo_condition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
                    lo_condition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
                    lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                    ls_SQL = lo_condition.GetQuery

                    ' Uses the same inclusive range rule as the leave lookups: a submission period
                    ' whose from and to dates enclose the active day. DBNull gives 0.
                    wl_SEID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
                End If
            Else
                ' Writing 0 when the day has no expense rows keeps an earlier day's total from
                ' staying on screen.
                lblimgExpense.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the leave captions for the current timesheet. It starts with the Timesheet row's own
    ''' lvID and lvType, and an approved leave request covering the active day then replaces those
    ''' captions.
    ''' </summary>
    Private Sub wp_GetLeaveType()

        Dim ls_SQL As String
        Dim ls_LvName As String
        Dim wl_rlID As Long
        Dim ls_EffectiveDate As String
        Dim lo_condition As New ClsConditionBuilder

        Try
            ' lblLeaveDisplay is hidden and lblLeave cleared first, so an earlier day's leave does
            ' not remain when nothing is found. No step in this method shows lblLeaveDisplay
            ' again.
            lblLeaveDisplay.Visible = False
            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lblLeave.Text = ""
            ls_SQL = "SELECT lvType_SyscID FROM Timesheet " & _
                     " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID

            ' wl_LvType and wl_LvID both come from the row matching wl_TmID and wl_EmpID, and each
            ' becomes 0 on DBNull.
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ls_SQL = "SELECT lvID FROM Timesheet " & _
                     " WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID

            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            If wl_LvID <> 0 Then
                ls_SQL = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                ls_LvName = clsDataStore.Access.GetSingleValue(ls_SQL)

                ' Leave type 7 adds "(h)" to every caption, so a leave named Sick shows as
                ' Sick(h). Any other type shows the plain name. Both branches show lblHoliday,
                ' replacing what wp_GetHolID wrote.
                If wl_LvType = 7 Then
                    lblLeave.Text = ls_LvName & "(h)"
                    lblLeaveDisplay.Text = ls_LvName & "(h)"
                    lblHoliday.Text = ls_LvName & "(h)"
                    lblHoliday.Visible = True
                Else
                    lblLeave.Text = ls_LvName
                    lblLeaveDisplay.Text = ls_LvName
                    lblHoliday.Text = ls_LvName
                    lblHoliday.Visible = True
                End If
            End If

            ' The second source is an approved request whose inclusive rlFromDate to rlToDate
            ' range contains the active day, using the same filter as wp_GetReqLeaveID.
            ls_SQL = "SELECT rlID FROM RequestLeave"
            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            lo_condition.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, , True)
            ls_SQL = lo_condition.GetQuery

            wl_rlID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ' When wl_rlID is 0 this query still runs, with rlID = 0, and the check below ignores
            ' its result. A request with no matching Leave row yields an empty name through the
            ' LEFT JOIN and the DBNull mapping.
            ls_SQL = "SELECT lvName FROM RequestLeave " & _
                     " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
                     " WHERE rlID = " & wl_rlID

            ls_LvName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            ' A matching request overrides lblLeave and lblHoliday. lblLeaveDisplay keeps the
            ' Timesheet leave name set above.
            If wl_rlID <> 0 Then
                lblLeave.Text = ls_LvName
                lblHoliday.Text = ls_LvName
                lblHoliday.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the attachment count in lblAtt. With FTP off, 3 attachment rows and 2 link rows give
    ''' 5. CLng converts each count before adding, so the sum is computed as Long.
    ''' </summary>
    Private Sub wp_CountAtt()
        Dim wl_AttCount As Long
        Try

            If wb_FTP_Enable Then
                wl_AttCount = grdFTP.RowCount
            Else
                wl_AttCount = CLng(grdAttachment.RowCount) + CLng(grdLink.RowCount)

            End If

            lblAtt.Text = wl_AttCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the expense submission status stored for exactly the active day (seDate equals the
    ''' day), not a from-to range as in wp_ExpStsID. The status is shown in lblExpStatus, and 0 or
    ''' an unmapped code hides it.
    ''' </summary>
    Private Sub wp_GetExpenseStatus()
        Dim ls_SQL As String
        Dim ls_EffectiveDate As String

        Dim lo_condition As New ClsConditionBuilder
        Try
            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_SQL = "SELECT seStatus_syscID FROM SubmitExpense"
            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_SQL = lo_condition.GetQuery

            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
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
    ''' <summary>
    ''' Works in two steps. It first finds a SubmitExpense whose period covers the active day and
    ''' whose status is 4, 6 or 5, and stores its seID in wl_SEID. Only when that is nonzero does it
    ''' read the status with the same filters and set lblExpStatus. With no match, lblExpStatus is
    ''' left as it was.
    ''' </summary>
    Private Sub wp_ExpStsID()
        Dim ls_SQL As String
        Dim wl_ExpenseID As Long
        Dim ls_EffectiveDate As String
        Dim lo_condition As New ClsConditionBuilder
        Try
            ls_EffectiveDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ' The parentheses keep the three OR-ed status values as one group, so the employee and
            ' date conditions apply to all of them.
            ls_SQL = "SELECT seID FROM SubmitExpense " & _
                     " WHERE (seStatus_syscID = " & 4 & _
                     " OR seStatus_syscID = " & 6 & _
                     " OR seStatus_syscID = " & 5 & ")"

            lo_condition.BaseQuery = ls_SQL
            lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            lo_condition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            lo_condition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
            ls_SQL = lo_condition.GetQuery

            wl_SEID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            If wl_SEID <> 0 Then
                lo_condition = New ClsConditionBuilder
                ls_SQL = "SELECT seStatus_syscID FROM SubmitExpense " & _
                     " WHERE (seStatus_syscID = " & 4 & _
                     " OR seStatus_syscID = " & 6 & _
                     " OR seStatus_syscID = " & 5 & ")"

                lo_condition.BaseQuery = ls_SQL
                lo_condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                lo_condition.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)
                lo_condition.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_EffectiveDate, , True)

                ls_SQL = lo_condition.GetQuery
                ' The same filters have just produced a nonzero seID, so this reads the status of
                ' a matching submission. The mapping below is the same as in wp_GetExpenseStatus.
                wl_ExpenseID = clsDataStore.Access.GetSingleValue(ls_SQL)
                If wl_ExpenseID = 4 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"
                ElseIf wl_ExpenseID = 6 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"
                ElseIf wl_ExpenseID = 5 Then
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
    ''' Sets headers, widths, read-only state and alignment by column position. Each grid must
    ''' already be bound to the column order of its query. A missing column throws, the catch
    ''' reports it, and grids later in the sequence stay unstyled.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            ' The project and task summaries both hide ID column 0 and show a name column and an
            ' hours column.
            With grdProjectSummary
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

            ' grdLink and grdAttachment hide their first two columns and show file details and
            ' notes.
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

            ' Matches wp_FillOTReason's SELECT. ortID, tmID and ortReason_usrcID are hidden, then
            ' usrcName appears as Reason, followed by ortDescription and ortHours as Hrs Spent.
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

            ' Matches wp_FillGrdExp's SELECT. expID is hidden, then usrcName appears as Expense
            ' Type, followed by exdAmount and exdDescription.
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

            ' grdFTP is the grid that wp_CountAtt counts when wb_FTP_Enable is True.
            With grdFTP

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
