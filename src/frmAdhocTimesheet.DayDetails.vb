' Loads the per-day detail of the timesheet form for the day selected in the month calendar
' umvmMonth and the employee held in wl_EmpID. Most methods format the active day as yyyy-MM-dd,
' build a filtered query with ClsConditionBuilder, run it through clsDataStore.Access, and either
' store the result in a form-level field (wl_TmID, wl_stmID, wl_StatusID, wl_ReqLeave, wl_HllID,
' wl_SEID) or bind it to a grid. wp_GetTmID must run before the link, attachment, FTP and
' OT-reason fills, because they filter on wl_TmID. wp_GetStmID and wp_GetStatusID both write
' wl_stmID and drive the same three status labels, so the one called last decides what remains.
' Every method catches its own exceptions and shows them in a "TimeTracker" message box instead of
' passing them on.
Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'TSheet method


    ''' <summary>
    ''' add colimn to store day report
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DayTable()
        ' Rebuilds odt_DayTable from scratch on each call, so any rows held in the earlier table
        ' are dropped along with it.
        Dim loDataColumn As DataColumn
        Try
            odt_DayTable = New DataTable

            'Primary field
            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TshStaticID"
            loDataColumn.DataType = GetType(System.Int64)
            ' Setting the primary key makes TshStaticID unique and non-null; with AutoIncrement
            ' seeded at 1, added rows get 1, 2, 3 and so on without the caller assigning a key.
            odt_DayTable.PrimaryKey = New DataColumn() {odt_DayTable.Columns("TshStaticID")}
            odt_DayTable.Columns("TshStaticID").AutoIncrement = True
            odt_DayTable.Columns("TshStaticID").AutoIncrementSeed = 1

            ' Numeric columns default to 0, strings to "" and flags to False, so a row added with
            ' only a few fields filled still has no DBNull in those columns.
            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TmdID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TmID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            ' tmDate, FromTime and ToTime have no default and stay DBNull until a value is
            ' assigned.
            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "tmDate"
            loDataColumn.DataType = GetType(DateTime)

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "tmOTHours"
            loDataColumn.DataType = GetType(System.Double)

            ' Still refers to the tmOTHours column added just above, so this default of 0 belongs
            ' to it.
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "empID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "Notes"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "tmdtNotes"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "FromTime"
            loDataColumn.DataType = GetType(DateTime)

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "ToTime"
            loDataColumn.DataType = GetType(DateTime)

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TmdNoOfHours"
            loDataColumn.DataType = GetType(System.Double)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "ProjectID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "ProjectName"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "WorkID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "WorkName"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TaskID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "TaskName"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "tsIncludeInWrkHrs"
            loDataColumn.DataType = GetType(Boolean)
            loDataColumn.DefaultValue = False

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "SubTaskID"
            loDataColumn.DataType = GetType(System.Int64)
            loDataColumn.DefaultValue = 0

            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "SubTaskName"
            loDataColumn.DataType = GetType(String)
            loDataColumn.DefaultValue = ""
            ' IsDeleted defaults to False, so a new row counts as live until the flag is set.
            loDataColumn = odt_DayTable.Columns.Add()
            loDataColumn.ColumnName = "IsDeleted"
            loDataColumn.DataType = GetType(Boolean)
            loDataColumn.DefaultValue = False

        Catch ex As Exception

            ' A failure here leaves odt_DayTable holding whatever columns were added before the
            ' exception.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Shows or hides panel groups by fixed index: group 1 follows DMSEnable, group 2 LinkEnable
    ''' and group 3 FTPEnable, while group 0 is not touched.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            ' The groups are handled one after another inside one Try, so if an index does not
            ' exist the exception skips the groups that come after it.
            If BasCommon.LinkEnable Then
                uebMyTimesheet.Groups(2).Visible = True
            Else
                uebMyTimesheet.Groups(2).Visible = False
            End If
            If BasCommon.FTPEnable Then
                uebMyTimesheet.Groups(3).Visible = True
            Else
                uebMyTimesheet.Groups(3).Visible = False
            End If
            If BasCommon.DMSEnable Then
                uebMyTimesheet.Groups(1).Visible = True
            Else
                uebMyTimesheet.Groups(1).Visible = False
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the Timesheet row for the active day and employee, and stores its tmID in wl_TmID
    ''' for the link, attachment, FTP and OT-reason fills.
    ''' </summary>
    Private Sub wp_GetTmID()

        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_TotalHours As String
        Dim ls_Date As String
        Try
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_TotalHours = "SELECT tmID FROM Timesheet"
            lo_ConditionBuilder.BaseQuery = ls_TotalHours
            ' The date is passed as the yyyy-MM-dd string built above, so the match is on the
            ' calendar day only.
            lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_TotalHours = lo_ConditionBuilder.GetQuery
            wl_TmID = clsDataStore.Access.GetSingleValue(ls_TotalHours)
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_TotalHours = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Finds a submitted timesheet whose stmFromDate to stmToDate range covers the active day. It
    ''' considers only the WaitForApprove, Approved and Rejected statuses, and shows the label that
    ''' matches the status it finds.
    ''' </summary>
    Private Sub wp_GetStmID()
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_fromdate As String
        Dim ls_Sql As String

        Try
            ls_fromdate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_Sql = "SELECT stmID FROM SubmitTimesheet " & _
                    " WHERE (stmStatus_syscID = " & eSysChild.WaitForApprove & _
                      " OR stmStatus_syscID = " & eSysChild.Approved & _
                      " OR stmStatus_syscID = " & eSysChild.Rejected & ")"
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ' Together with the next condition this is an inclusive range test: a submission from
            ' the 1st to the 7th matches an active day of the 5th, because stmToDate >= 5th and
            ' stmFromDate <= 5th.
            lo_ConditionBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_fromdate, Nothing, True)
            lo_ConditionBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_fromdate, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            wl_stmID = clsDataStore.Access.GetSingleValue(ls_Sql)
            ' A nonzero stmID means a covering submission exists, so its status is read with the
            ' same filters as the first query.
            If Not wl_stmID = 0 Then
                lo_ConditionBuilder = New ClsConditionBuilder
                ls_Sql = "SELECT stmStatus_syscID FROM SubmitTimesheet " & _
                    " WHERE (stmStatus_syscID = " & eSysChild.WaitForApprove & _
                      " OR stmStatus_syscID = " & eSysChild.Approved & _
                      " OR stmStatus_syscID = " & eSysChild.Rejected & ")"
                lo_ConditionBuilder.BaseQuery = ls_Sql
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                lo_ConditionBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_fromdate, Nothing, True)
                lo_ConditionBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_fromdate, Nothing, True)
                ls_Sql = lo_ConditionBuilder.GetQuery
                wl_StatusID = clsDataStore.Access.GetSingleValue(ls_Sql)
                ' Exactly one of the three labels is shown for a known status, and any other
                ' status value hides all three.
                If wl_StatusID = eSysChild.WaitForApprove Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Approved Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Rejected Then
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
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Binds grdLink to the link rows of the current day's timesheet, so it relies on wl_TmID
    ''' having been set by wp_GetTmID.
    ''' </summary>
    Private Sub wp_FillLink()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes  FROM LinkTimesheet WHERE tmID = " & wl_TmID

            grdLink.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Binds grdAttachment to the attachment rows for wl_TmID, in the same way as the link grid.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT atmID,tmID,atmFileName,atmNotes  FROM AttachmentTimesheet WHERE tmID = " & wl_TmID

            grdAttachment.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Binds grdFTP to the FTP rows for wl_TmID, in the same way as the link grid.
    ''' </summary>
    Private Sub wp_FillFTP()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT ftmID,tmID,ftmFileName,ftmNotes  FROM FtpTimesheet WHERE tmID = " & wl_TmID

            grdFTP.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Reads the status straight from the day's Timesheet row instead of from a submission range,
    ''' then also takes that row's stmID.
    ''' </summary>
    Private Sub wp_GetStatusID()
        Dim lo_ConditionBuilder As New ClsConditionBuilder

        Dim ls_Sql As String
        Dim ls_Date As String
        Try
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_Sql = "SELECT tmStatus_syscID FROM Timesheet"
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            ' IIf evaluates both of its arguments, so the query runs twice: the first result is
            ' checked for DBNull, which becomes 0, and the second supplies the value.
            wl_StatusID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))
            ' Nothing for a Long is 0, so when no status was found the labels are hidden.
            If Not wl_StatusID = Nothing Then
                If wl_StatusID = eSysChild.WaitForApprove Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Approved Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Rejected Then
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
            ' This overwrites wl_stmID with the stmID stored on the Timesheet row, replacing any
            ' value set earlier by wp_GetStmID.
            lo_ConditionBuilder = New ClsConditionBuilder
            ls_Sql = "SELECT stmID FROM Timesheet"
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            wl_stmID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Finds an approved leave request whose rlFromDate to rlToDate range covers the active day,
    ''' and stores the value read in wl_ReqLeave, with 0 when it comes back DBNull.
    ''' </summary>
    Private Sub wp_GetReqLeaveID()
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_Sql As String
        Dim ls_Date As String
        Dim ls_FDate As String
        Try
            ' ls_FDate holds the first day of the active month, written without zero padding of
            ' the month number.
            ls_FDate = umvmMonth.CalendarInfo.ActiveDay.Month.Year.YearNumber & "-" & _
                       umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber & "-01"
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_Sql = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ' Only requests with the Approved status count; pending or rejected leave leaves
            ' wl_ReqLeave at 0.
            lo_ConditionBuilder.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            wl_ReqLeave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Works in two steps: it reads the holiday list assigned to the employee, then looks in that
    ''' list for an entry on the active day, and if one is found it shows its name in lblHoliday.
    ''' </summary>
    Private Sub wp_GetHolID()
        Dim ll_HolID As Long
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Try
            Dim ls_Sql As String
            Dim ls_Date As String
            ls_Sql = "SELECT hlID FROM Employee WHERE empID = " & wl_EmpID
            ' An employee with no list gives 0 here, so the next query filters on hlID = 0.
            ll_HolID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_Sql = "SELECT hllID,hllDate FROM HolidayList"
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ll_HolID, Nothing, True)
            lo_ConditionBuilder.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            wl_HllID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))

            ' A positive wl_HllID means the active day is a holiday in the employee's list, so its
            ' name is fetched by that ID and the label is shown.
            If wl_HllID > 0 Then
                Dim lblHoliday_Name As String
                ls_Sql = "SELECT hllName FROM HolidayList WHERE hllID = " & wl_HllID
                ' A DBNull name becomes an empty string, so the label is still made visible but
                ' shows no text.
                lblHoliday_Name = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), "", clsDataStore.Access.GetSingleValue(ls_Sql))
                lblHoliday.Visible = True
                lblHoliday.Text = lblHoliday_Name
            Else
                lblHoliday.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Binds grdOTReason to the overtime reasons for wl_TmID. The LEFT JOIN keeps reason rows even
    ''' when no usrChild entry matches, and usrcName is then empty.
    ''' </summary>
    Private Sub wp_FillOTReason()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
                     " FROM OTReasonTimesheet LEFT JOIN usrChild " & _
                     " ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
                     " WHERE tmID = " & wl_TmID
            grdOTReason.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    'Expense method
    Private Sub wp_FillGrdExp()
        Dim ll_ExpID As Long

        Dim lo_ConditionBuilder As ClsConditionBuilder
        Dim ls_Sql As String
        Dim ls_Date As String
        Dim ldt_Exp As New DataTable
        Dim ldr_Row As DataRow
        Dim ld_Amount As Double
        lo_ConditionBuilder = New ClsConditionBuilder
        Try
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' ExpenseDetail is joined to Expense to get expDate and empID for the filter, and to
            ' usrChild for the type name shown in the grid.
            ls_Sql = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription FROM (ExpenseDetail LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)  LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "
            lo_ConditionBuilder.BaseQuery = ls_Sql
            lo_ConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_ConditionBuilder.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_Sql = lo_ConditionBuilder.GetQuery
            clsDataStore.Access.FillStatement(ls_Sql, ldt_Exp)
            grdExpense.DataSource = ldt_Exp
            ' Adds every row's exdAmount into ld_Amount; for example, lines of 12.5 and 7.5 give
            ' 20, which is written to the label.
            For Each ldr_Row In ldt_Exp.Rows
                ld_Amount += ldr_Row.Item("exdAmount")
            Next
            ' With no rows the label is not set here; the Else branch below writes 0 instead.
            If ldt_Exp.Rows.Count > 0 Then
                lblimgExpense.Text = ld_Amount
            End If
            If grdExpense.RowCount > 0 Then
                ' Only the first row's expID is checked, and a positive value triggers the lookup
                ' of the covering submission.
                ll_ExpID = ldt_Exp.Rows(0).Item("expID")
                If ll_ExpID > 0 Then
                    lo_ConditionBuilder = New ClsConditionBuilder
                    ls_Sql = "SELECT SEID FROM SubmitExpense"
                    lo_ConditionBuilder.BaseQuery = ls_Sql
                    ' This is the same inclusive test on the range as for timesheets: seFromDate
                    ' <= active day <= seToDate, for this employee.
                    lo_ConditionBuilder.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                    lo_ConditionBuilder.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                    lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                    ls_Sql = lo_ConditionBuilder.GetQuery
                    wl_SEID = clsDataStore.Access.GetSingleValue(ls_Sql)
                End If

            Else
                lblimgExpense.Text = 0
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
