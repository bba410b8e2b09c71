''' <summary>
''' Lets the employee in gl_EmpID submit a range of timesheet days, optionally with that range's
''' expenses, and browse, search, resubmit or delete earlier submissions. Saving runs wf_Isvalid,
''' then wp_Add when wl_StmID is 0 or wp_Edit otherwise. Both write a SubmitTimesheet row and link
''' Timesheet rows for the range, its holidays and an approved leave through the shared
''' OAccessTrans, calling wp_AddExpense or wp_EditExpense inside that same transaction. Clicking a
''' grid row sets wl_StmID and calls wp_Retrieve, which fills the controls and sets wl_Status,
''' wl_SEID and the reject reason that a later wp_Edit reads back. wp_Clear resets that state, and
''' each save or delete ends by refilling the grid.
''' </summary>
Public Class frmSubmitTimesheet
    Implements IMaster

    ''' <summary>
    ''' Rights flags filled by gp_CheckModuleRights in wp_CheckRightsOnLoad; wb_Modify is read again
    ''' by wp_CheckRightsOnGridClick.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Modify As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Key of the SubmitTimesheet row on screen; 0 means a new entry, which makes btnSave_Click
    ''' call wp_Add rather than wp_Edit. Set by the StmID property, grid clicks and wp_Add, and
    ''' reset by wp_Clear.
    ''' </summary>
    Private wl_StmID As Long
    Private wl_TmID As Long
    ''' <summary>
    ''' Approved RequestLeave row that wp_Add or wp_Edit found overlapping the range; 0 when there
    ''' is none, which ends the save early.
    ''' </summary>
    Private wl_RLID As Long
    ''' <summary>
    ''' SubmitExpense key, set by wp_AddExpense from the new row or by wp_Retrieve from the claim
    ''' matching the loaded submission; wp_EditExpense updates the row with this key.
    ''' </summary>
    Private wl_SEID As Long
    ''' <summary>
    ''' Status code of the loaded submission from stmStatus_syscID, 0 for a new entry. When it is 5,
    ''' wf_Isvalid skips all its checks and a grid click leaves toolbar item 2 enabled.
    ''' </summary>
    Private wl_Status As Long
    ''' <summary>
    ''' Reason text read by wp_Retrieve with its single quotes already doubled, so wp_Edit and
    ''' wp_EditExpense can place it between quotes in their SQL as it stands.
    ''' </summary>
    Private ws_LastRejectReason As String
    Private ws_StatusReason As String
    ''' <summary>
    ''' Day count of the picker range, recomputed on each date change; wp_Add and wp_Edit overwrite
    ''' it with the leave span before they use it.
    ''' </summary>
    Private wl_NoofDays As Long
    ''' <summary>
    ''' A single form-level transaction shared by wp_Add, wp_Edit, wp_AddExpense and wp_EditExpense, so
    ''' their writes commit or roll back together.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Private wl_ModID As Long
    Public Property LoadSubTimesheet() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value

        End Set
    End Property
    ''' <summary>
    ''' Set before the form loads to open it on one submission: frmSubmitTimesheet_Load then fills
    ''' the grid with just that row through wp_FillGridByStmID.
    ''' </summary>
    Public Property StmID() As Long
        Get
            Return wl_StmID
        End Get
        Set(ByVal Value As Long)
            wl_StmID = Value

        End Set
    End Property

    ''' <summary>
    ''' Returns True when the range may be saved. The checks run in order, and the first failure
    ''' shows a message and returns False: overlap with an existing submission, a gap after the
    ''' latest submission, overlap with an existing expense claim when expenses are included, the
    ''' user declining the incomplete-days prompt, and From after To. The whole block is skipped
    ''' when wl_Status is 5, so a loaded submission with that status is saved without these checks.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim lodt_DataTable As New DataTable
        Dim ll_Return As Long
        Dim ls_Query As String
        Dim ls_fromdate As String
        Dim ll_days As Long
        Dim ll_Days_In_WeekDates As Long
        Dim ll_DaysInRequestedLeave As Long
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ll_Days_In_Holiday As Long
        Dim ll_Days_Not_In_Holiday As Long
        Dim ll_Days_Not_Had_Timesheet As Long

        Dim FromDate As String
        Dim ToDate As String
        Dim stmFromDate As String
        Dim stmToDate As String
        Dim Last_Tms_Sub_Date As String
        Dim Last_Tms_Days As Long
        Dim Condition As String
        Dim ll_ModID As Long

        Try
            wf_Isvalid = True

            If wl_Status <> 5 Then
                FromDate = Format(dtpFromDate.Value.Date, "yyyy-MM-dd")
                ToDate = Format(dtpToDate.Value.Date, "yyyy-MM-dd")

                ' Two ranges overlap when each starts on or before the other ends: stored
                ' stmToDate >= new From and stored stmFromDate <= new To, both ends inclusive. A
                ' stored submission covering day 1 to day 7 and a new range from day 7 to day 13
                ' overlap on day 7; a new range starting on day 8 does not.
                ls_Query = "SELECT stmID,stmFromDate,stmToDate FROM SubmitTimesheet "

                lo_ConditionBuilder.BaseQuery = ls_Query
                lo_ConditionBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                lo_ConditionBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_ConditionBuilder.GetQuery
                clsDataStore.Access.FillStatement(ls_Query, lodt_DataTable)

                ' Any overlapping submission blocks the save. Because this also matches the loaded
                ' submission's own range, only a status-5 submission, which skips this block, can
                ' be saved again over the same dates.
                If lodt_DataTable.Rows.Count > 0 Then
                    If lodt_DataTable.Rows(0).IsNull("stmFromDate") Then
                        stmFromDate = ""
                    Else
                        stmFromDate = lodt_DataTable.Rows(0).Item("stmFromDate")
                    End If

                    If lodt_DataTable.Rows(0).IsNull("stmToDate") Then
                        stmToDate = ""
                    Else
                        stmToDate = lodt_DataTable.Rows(0).Item("stmToDate")
                    End If

                    MsgBox("Cannot submit timesheet " & dtpFromDate.Value.Date & " To " & dtpToDate.Value.Date & vbCrLf & _
                           "either timesheet already submitted/approved/rejected" & vbCrLf & _
                           "To resubmit rejected timesheet, select the timesheet from the list & click on save", MsgBoxStyle.Critical, "TimeTracker")
                    wf_Isvalid = False
                    Exit Function
                End If

                ' MAX yields NULL when the employee has no submissions; the IIf turns that into an
                ' empty string, used only in the gap message below. GetSingleValue runs twice
                ' here, once for the test and once for the value.
                ls_Query = "SELECT MAX(stmToDate) FROM SubmitTimesheet WHERE empID = " & gl_EmpID
                Last_Tms_Sub_Date = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))


                ll_ModID = lg_Edition
                If ll_ModID = 4 Then

                End If

                ' Day difference from the latest stmToDate to the new From date, built by
                ' ClsFieldParser.datediffformat with the same argument order that later gives a
                ' leave's span from rlFromDate to rlToDate. If the last submission ended on a
                ' Sunday, a new range starting Monday gives 1 and passes, while one starting
                ' Tuesday gives 2 and stops the save. With no earlier submission the NULL becomes
                ' 0 and passes.
                ls_Query = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, " MAX(stmToDate) ", "'" & FromDate & "'") & " FROM SubmitTimesheet WHERE empID = " & gl_EmpID
                Last_Tms_Days = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                If Last_Tms_Days > 1 Then
                    wf_Isvalid = False
                    MsgBox("Last Timesheet is submitted upto " & Last_Tms_Sub_Date, MsgBoxStyle.Critical, "TimeTracker")
                    Exit Function
                End If

                ' Only when expenses are included: an existing SubmitExpense row overlapping the
                ' range, by the same inclusive rule as above, blocks the save, and its stored
                ' dates are shown in the message.
                If chkSubExpense.CheckState = CheckState.Checked Then
                    Dim ld_tbl_expense As New DataTable

                    lo_ConditionBuilder = New ClsConditionBuilder
                    FromDate = Format(dtpFromDate.Value.Date, "yyyy-MM-dd")
                    ToDate = Format(dtpToDate.Value.Date, "yyyy-MM-dd")

                    ls_Query = "SELECT seID,seFromDate,seToDate FROM SubmitExpense "

                    lo_ConditionBuilder.BaseQuery = ls_Query
                    lo_ConditionBuilder.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                    lo_ConditionBuilder.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
                    lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                    ls_Query = lo_ConditionBuilder.GetQuery
                    clsDataStore.Access.FillStatement(ls_Query, ld_tbl_expense)

                    If ld_tbl_expense.Rows.Count > 0 Then
                        If ld_tbl_expense.Rows(0).IsNull("seFromDate") Then
                            stmFromDate = ""
                        Else
                            stmFromDate = ld_tbl_expense.Rows(0).Item("seFromDate")
                        End If

                        If ld_tbl_expense.Rows(0).IsNull("seToDate") Then
                            stmToDate = ""
                        Else
                            stmToDate = ld_tbl_expense.Rows(0).Item("seToDate")
                        End If

                        MsgBox("Expense is already submitted from " & stmFromDate & " To " & stmToDate, MsgBoxStyle.Critical, "TimeTracker")
                        wf_Isvalid = False
                        Exit Function
                    End If
                End If

                ' Counts the days that still lack timesheet rows. DateDiff plus 1 gives the
                ' inclusive length, then holidays from the employee's list are subtracted, then
                ' the number of Timesheet rows in the range. A Monday-to-Sunday range gives 6 + 1
                ' = 7; with 1 holiday and 4 rows, 7 - 1 - 4 = 2, and the user is asked whether to
                ' continue.
                ll_days = DateDiff(DateInterval.Day, dtpFromDate.Value.Date, dtpToDate.Value.Date)

                ll_days = ll_days + 1

                ' Despite its name, ll_Days_Not_In_Holiday holds the employee's hlID here, the
                ' holiday list whose dates are counted next; a NULL hlID becomes 0.
                ls_Query = "SELECT hlID FROM Employee WHERE empID = " & gl_EmpID
                ll_Days_Not_In_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                ls_Query = "SELECT COUNT(hllID) FROM HolidayList WHERE hlID = " & ll_Days_Not_In_Holiday & ""
                lo_ConditionBuilder = New ClsConditionBuilder
                lo_ConditionBuilder.BaseQuery = ls_Query
                ' Counts the holiday dates in the range, ends included, taken from the employee's
                ' list only.
                lo_ConditionBuilder.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                ls_Query = lo_ConditionBuilder.GetQuery
                ll_Days_In_Holiday = clsDataStore.Access.GetSingleValue(ls_Query)

                ll_days = ll_days - ll_Days_In_Holiday


                lo_ConditionBuilder = New ClsConditionBuilder
                ' Counts the employee's Timesheet rows dated within the range, ends included.
                ls_Query = "SELECT COUNT(tmID) FROM Timesheet"
                lo_ConditionBuilder.BaseQuery = ls_Query
                lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                lo_ConditionBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
                lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_ConditionBuilder.GetQuery
                ll_Days_In_WeekDates = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                ll_Days_Not_Had_Timesheet = ll_days - ll_Days_In_WeekDates

                ' A count of zero or less asks nothing. Answering No returns False, so the user
                ' stays on the form and nothing is written.
                If ll_Days_Not_Had_Timesheet > 0 Then
                    If MessageBox.Show("Incomplete timesheet for " & ll_Days_Not_Had_Timesheet & " Day(s)" & vbCrLf & "Do you wish to continue ?", "About to save", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Else
                        wf_Isvalid = False
                        Exit Function
                    End If
                End If

                ' Runs after the database checks. A reversed range gives a day count of 0 or less
                ' (From one day after To: DateDiff -1, plus 1 = 0), so the prompt above is skipped
                ' and only this error marks the From picker.
                If dtpFromDate.Value > dtpToDate.Value Then
                    wf_Isvalid = False
                    epSubTimesheet.SetError(dtpFromDate, "From date cannot be greater than To date")
                    dtpToDate.Focus()
                Else
                    ' Clears an earlier error, so a corrected range no longer shows it.
                    epSubTimesheet.SetError(dtpFromDate, "")
                End If

            End If
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Creates a new submission in one transaction. It inserts the SubmitTimesheet row, links every
    ''' date in the picker range to it (creating Timesheet rows for dates that have none), attaches
    ''' holiday ids, optionally submits expenses, and finally links the days of one approved leave
    ''' overlapping the range. The existing rows and holidays are read before the transaction
    ''' begins. On any error the whole transaction is rolled back and the message is shown here, so
    ''' the caller never sees the exception.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ll_days As Long
        Dim ls_sysID As String
        Dim ls_SubDate, ls_fromdate, ls_Name, ls_Notes, ls_Query As String
        Dim ll_days_not_in_holiday As Long
        Dim ll_TmID As Long
        Dim ll_RejectReasonleave As Long
        Dim ll_HLID As Long
        Dim ldr_row As DataRow
        Dim ldt_LeaveList As DataTable
        Dim ldt_WeekList As DataTable
        Dim ldt_DayList As DataTable

        Dim lo_rejectReason As DataTable
        Dim lo_selectCondition As New ClsConditionBuilder
        Dim lo_updateCondition As New ClsConditionBuilder
        Dim lo_HoliListCond As New ClsConditionBuilder
        Dim lo_HoliListTable As DataTable
        Dim ll_result As Long

        Try
            ' Inclusive length: DateDiff between From and To is one short, so a same-day range
            ' gives 0 + 1 = 1 and a full week gives 6 + 1 = 7.
            ll_days = DateDiff(DateInterval.Day, dtpFromDate.Value.Date, dtpToDate.Value.Date)
            ll_days = ll_days + 1

            Dim ll_CountDay As Integer
            Dim ldt_StartDate As Date
            Dim ldr_Day As DataRow
            ldt_StartDate = dtpFromDate.Value.Date
            ll_CountDay = 0

            ' One row per date from From onward; the insert loop below uses it to find dates that
            ' have no Timesheet row yet.
            ldt_DayList = New DataTable
            ldt_DayList.Columns.Add.ColumnName = "Date"
            ldt_DayList.Columns("Date").DataType = GetType(System.DateTime)
            ' Add all dates to the Table .
            ' make sure those dates does not exist already
            For ll_CountDay = 0 To ll_days - 1
                ldr_Day = ldt_DayList.NewRow

                ldr_Day.Item("Date") = ldt_StartDate.AddDays(ll_CountDay)
                ldt_DayList.Rows.Add(ldr_Day)
            Next


            ' Quoted yyyy-MM-dd literals ready to splice into the INSERT. ls_Notes holds the To
            ' date despite its name, and ls_Name holds the notes text with its single quotes
            ' doubled.
            ls_SubDate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_fromdate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_Notes = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
            If (Trim(txtNotes.Text) = "") Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtNotes.Text.Replace("'", "''"))
            End If
            ' Existing Timesheet rows in the range, captured before any inserts, so the UPDATE
            ' loop later touches only rows that were already there; rows inserted below are linked
            ' as they are made.
            ldt_WeekList = New DataTable
            ls_Query = "SELECT tmID,tmDate,tmStatus_syscID,stmID FROM Timesheet WHERE empID = " & gl_EmpID
            lo_selectCondition.BaseQuery = ls_Query
            lo_selectCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_Query = lo_selectCondition.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, ldt_WeekList)

            lo_HoliListTable = New DataTable
            lo_HoliListCond = New ClsConditionBuilder
            ls_Query = "SELECT hllID,hllDate FROM HolidayList "
            lo_HoliListCond.BaseQuery = ls_Query
            lo_HoliListCond.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ' Employee's holiday list id, read with a parameter; Val of the value joined to ""
            ' turns a NULL result into 0.
            ll_HLID = Val(clsDataStore.Access.GetSingleValue("SELECT hlID FROM Employee WHERE empID = ?", New Object() {gl_EmpID}) & "")
            lo_HoliListCond.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ll_HLID, Nothing, True)


            ls_Query = lo_HoliListCond.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, lo_HoliListTable)

            ' From here on, every write goes through OAccessTrans, including those of the expense
            ' helper, so the Catch below can undo them all.
            OAccessTrans.BeginTransaction()
            ' stmExpense receives the CheckState's numeric value as text, '1' when checked and '0'
            ' when not; wp_Retrieve later turns it back into the check box.
            ls_Query = "INSERT INTO SubmitTimesheet(stmDate,stmFromDate,stmToDate,stmNotes, stmExpense,empID,stmStatus_SyscID,stmStatusDate) " & _
                       " VALUES(" & ls_SubDate & "," & ls_fromdate & "," & ls_Notes & ",'" & ls_Name & "','" & chkSubExpense.CheckState & "'," & gl_EmpID & "," & eSysChild.Submitted & ",'" & Format(gdt_SQLDate, "yyyy-MM-dd") & "')"

            ' New SubmitTimesheet key returned by InsertStatement. Every Timesheet, holiday and
            ' leave write below stores it as stmID, so this insert must come first.
            wl_StmID = OAccessTrans.InsertStatement(ls_Query)

            ' Adds a Submitted Timesheet row for each date in the range that has none, so after
            ' this loop every date from From to To has at least one row for the employee.
            For Each ldr_Day In ldt_DayList.Rows

                lo_selectCondition = New ClsConditionBuilder
                ls_Query = "SELECT tmID FROM Timesheet "
                lo_selectCondition.BaseQuery = ls_Query
                lo_selectCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Day.Item("Date"), Nothing, True)
                lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_selectCondition.GetQuery
                ll_TmID = OAccessTrans.GetSingleValue(ls_Query)

                ' A result of 0 means no row for that date and employee. Inserted rows already
                ' carry stmID, so the UPDATE loop over ldt_WeekList need not revisit them.
                If ll_TmID = 0 Then
                    ls_Query = "INSERT INTO Timesheet(tmDate,empID,tmStatus_syscID,stmID) " + _
                               "VALUES('" & Format(ldr_Day.Item("Date"), "yyyy-MM-dd") & "'," & gl_EmpID & "," & eSysChild.Submitted & "," & wl_StmID & ")"

                    OAccessTrans.InsertStatement(ls_Query)

                End If
            Next

            ' Links the pre-existing rows and sets them to Submitted, whatever status they had.
            For Each ldr_Day In ldt_WeekList.Rows
                ls_Query = "UPDATE Timesheet SET " & _
                          " stmID = " & wl_StmID & "," & _
                          " tmStatus_SyscID = " & eSysChild.Submitted & "" & _
                          " WHERE tmID = " & ldr_Day.Item("tmID") & ""
                OAccessTrans.UpdateStatement(ls_Query)
            Next
            ' Runs inside the same transaction. wp_AddExpense rethrows its errors, so an expense
            ' failure also rolls back the timesheet writes.
            If (chkSubExpense.CheckState = CheckState.Checked) Then
                wp_AddExpense()
            End If

            ' The first loop already made a row for every date in the range, so holiday dates from
            ' the employee's list normally take the UPDATE branch, which sets hllID on that row.
            ' The INSERT branch covers a holiday date that has no row.
            For Each ldr_row In lo_HoliListTable.Rows
                lo_selectCondition = New ClsConditionBuilder
                ls_Query = "SELECT tmID FROM Timesheet "
                lo_selectCondition.BaseQuery = ls_Query
                lo_selectCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_row.Item("hllDate"), Nothing, True)
                lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_selectCondition.GetQuery
                ll_TmID = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Query)), 0, OAccessTrans.GetSingleValue(ls_Query))

                If ll_TmID = 0 Then
                    ls_Query = "INSERT INTO Timesheet(tmDate,empID,hllID,tmStatus_syscID,stmID) " & _
                              " VALUES('" & Format(ldr_row.Item("hllDate"), "yyyy-MM-dd") & "'," & "" & gl_EmpID & "," & ldr_row.Item("hllID") & "," & "" & eSysChild.Submitted & "," & wl_StmID & ")"
                    OAccessTrans.InsertStatement(ls_Query)

                ElseIf ll_TmID <> 0 Then
                    ls_Query = "UPDATE Timesheet SET " & _
                            " stmID = " & wl_StmID & "," & _
                            " tmStatus_SyscID = " & eSysChild.Submitted & "," & _
                            " hllID = " & ldr_row.Item("hllID") & "" & _
                            " WHERE tmID = " & ll_TmID & ""
                    OAccessTrans.UpdateStatement(ls_Query)
                End If
            Next

            ' Looks for an Approved RequestLeave row overlapping the range, by the same inclusive
            ' rule as the validation. Only one rlID comes back, so with several overlapping leaves
            ' just one is linked in this save.
            lo_selectCondition = New ClsConditionBuilder
            ls_Query = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lo_selectCondition.BaseQuery = ls_Query
            lo_selectCondition.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
            lo_selectCondition.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
            lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_selectCondition.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)

            ls_Query = lo_selectCondition.GetQuery
            ' With no approved overlapping leave the NULL becomes 0, which leads to the early
            ' commit below.
            wl_RLID = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Query)), 0, OAccessTrans.GetSingleValue(ls_Query))

            ' Leave span as a day difference from rlFromDate to rlToDate; the +1 below makes it
            ' inclusive, so a Monday-to-Wednesday leave gives 2 + 1 = 3 days.
            ls_Query = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " FROM RequestLeave WHERE rlID = " & wl_RLID
            wl_NoofDays = OAccessTrans.GetSingleValue(ls_Query)
            ' With no approved leave in the range the save commits here, before the leave step
            ' and the "Record Saved!" message. A one-day leave (span 0) goes on to the leave step.
            If wl_RLID = 0 Then
                OAccessTrans.CommitTransaction()
                Exit Sub
            End If

            wl_NoofDays = wl_NoofDays + 1

            ' Leave days start at rlFromDate, not at the picker's From, and run for the full leave
            ' span. Leave days before or after the submission range are therefore also created or
            ' linked with this stmID.
            ls_Query = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_RLID
            ls_fromdate = OAccessTrans.GetSingleValue(ls_Query)
            ldt_StartDate = ls_fromdate

            ldt_LeaveList = New DataTable
            ldt_LeaveList.Columns.Add.ColumnName = "Date"
            ldt_LeaveList.Columns("Date").DataType = GetType(System.DateTime)
            For ll_CountDay = 0 To wl_NoofDays - 1
                ldr_Day = ldt_LeaveList.NewRow
                ldr_Day.Item("Date") = ldt_StartDate.AddDays(ll_CountDay)
                ldt_LeaveList.Rows.Add(ldr_Day)
            Next

            ' Each leave day gets a Timesheet row carrying rlID and this stmID. It is inserted
            ' when missing; otherwise it is updated in place, which also moves a row that another
            ' submission held onto this one.
            For Each ldr_Day In ldt_LeaveList.Rows
                lo_selectCondition = New ClsConditionBuilder
                ls_Query = "SELECT tmID FROM Timesheet "
                lo_selectCondition.BaseQuery = ls_Query
                lo_selectCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Day.Item("Date"), Nothing, True)
                lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_selectCondition.GetQuery
                wl_TmID = OAccessTrans.GetSingleValue(ls_Query)
                If wl_TmID = 0 Then
                    ls_Query = "INSERT INTO Timesheet(tmDate,empID,rlID,tmStatus_syscID,stmID) " & _
                              " VALUES('" & Format(ldr_Day.Item("Date"), "yyyy-MM-dd") & "'," & gl_EmpID & "," & wl_RLID & "," & eSysChild.Submitted & "," & wl_StmID & ")"

                    OAccessTrans.InsertStatement(ls_Query)
                ElseIf wl_TmID <> 0 Then
                    ls_Query = "UPDATE Timesheet SET " & _
                             " stmID = " & wl_StmID & "," & _
                             " rlID = " & wl_RLID & "," & _
                             " empID = " & gl_EmpID & "," & _
                             " tmStatus_SyscID = " & eSysChild.Submitted & "" & _
                             " WHERE tmID = " & wl_TmID & ""

                    OAccessTrans.UpdateStatement(ls_Query)
                End If
            Next
            OAccessTrans.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

        Catch ex As Exception
            ' Undoes every write of this save. btnSave_Click still clears and refills the form
            ' afterwards, since no exception leaves this method.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Query = vbNullString
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to a new entry. wl_StmID and wl_Status go to 0, so the next save is
    ''' validated in full and routed to wp_Add. The rejected-day controls are hidden, and rights are
    ''' reapplied last, which can disable toolbar item 2 again after it is enabled here.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            wl_StmID = 0
            dtpSubDate.Value = gdt_SQLDate
            dtpFromDate.Value = gdt_SQLDate
            dtpToDate.Value = gdt_SQLDate
            txtNotes.Text = ""
            chkSubExpense.CheckState = CheckState.Unchecked
            tsSubTimesheet.Items(2).Enabled = True
            dtpSubDate.Focus()
            epSubTimesheet.SetError(dtpFromDate, "")
            lblRejectedDates.Visible = False
            lbRejectedDates.Visible = False
            lblRjRsn.Visible = False
            txtRjReason.Visible = False
            wl_Status = 0
            wp_CheckRightsOnLoad()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected submission after a confirmation and the wf_CheckCanDeleted test. Only
    ''' the SubmitTimesheet row is removed, outside OAccessTrans; its Timesheet and expense rows are
    ''' not touched here. Success clears the form and refills the grid.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim col As New Collection
        Dim ls_Query As String
        Try
            If wl_StmID = 0 Then
                MsgBox("Please select the Submit record to Delete", MsgBoxStyle.Exclamation, "About to Delete")
                Exit Sub

            ElseIf MessageBox.Show("Are you sure you want to Delete this Record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Reached only after a Yes; a No exits without touching the database.
                If wf_CheckCanDeleted() Then
                    ls_Query = "DELETE FROM SubmitTimesheet WHERE stmID = " & wl_StmID
                    clsDataStore.Access.DeleteStatement(ls_Query)

                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Submitted Timesheet Cannot be deleted", MsgBoxStyle.Critical, "TimeTracker")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            ls_Query = vbNullString
            col = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resubmits the loaded submission (wl_StmID) in one transaction. It rewrites the header with
    ''' status Submitted, an empty status reason and the reject reason kept from wp_Retrieve, then
    ''' links the Timesheet rows already in the range, optionally resubmits the expense claim, adds
    ''' missing holiday rows and links the days of one approved leave. Unlike wp_Add, it creates no
    ''' rows for ordinary dates that have none.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit

        Dim ll_TmID As Long
        Dim ls_sysID As String
        Dim ls_SubDate, ls_fromdate, ls_todate, ll_Days_Not_In_Holiday, ls_Name, ls_Notes, ls_Query, ls_RjRsn As String
        Dim ls_Table_row As DataRow

        Dim ll_TmDaysTable As DataTable
        Dim ll_TmDaysCondition As New ClsConditionBuilder

        Dim ll_WeekList As DataTable
        Dim ll_WeekListCondition As New ClsConditionBuilder

        Dim lo_selectCondition As New ClsConditionBuilder
        Dim lo_updateCondition As New ClsConditionBuilder


        Dim ldt_LeaveList As DataTable
        Dim ldt_WeekList As DataTable
        Dim ldt_DayList As DataTable
        Dim ldr_row As DataRow
        Dim ll_HLID As Long

        Try

            ls_SubDate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_fromdate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_todate = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
            If (Trim(txtNotes.Text) = "") Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtNotes.Text.Replace("'", "''"))
            End If

            ' The status reason is written empty, so the reason that wp_Retrieve showed survives
            ' only as stmLastRejectReason.
            ls_RjRsn = ""
            ll_WeekList = New DataTable
            ls_Query = "SELECT tmID,tmDate,tmStatus_syscID,stmID FROM Timesheet WHERE empID = " & gl_EmpID
            ll_WeekListCondition.BaseQuery = ls_Query
            ll_WeekListCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_Query = ll_WeekListCondition.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, ll_WeekList)

            Dim ll_HoliList As DataTable
            Dim ll_HoliListCondition As New ClsConditionBuilder
            ll_HoliList = New DataTable
            ls_Query = "SELECT hllID,hllDate FROM HolidayList "
            ll_HoliListCondition.BaseQuery = ls_Query
            ll_HoliListCondition.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ll_HLID = Val(clsDataStore.Access.GetSingleValue("SELECT hlID FROM Employee WHERE empID = ?", New Object() {gl_EmpID}) & "")
            ll_HoliListCondition.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ll_HLID, Nothing, True)


            ls_Query = ll_HoliListCondition.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, ll_HoliList)

            OAccessTrans.BeginTransaction()
            ls_Query = "UPDATE SubmitTimesheet SET " & _
                       " stmDate = " & ls_SubDate & "," & _
                       " stmFromDate = " & ls_fromdate & "," & _
                       " stmToDate = " & ls_todate & "," & _
                       " stmNotes = '" & ls_Name & "'," & _
                       " stmExpense = '" & chkSubExpense.CheckState & "'," & _
                       " empID = " & gl_EmpID & "," & _
                       " stmStatus_syscID = " & eSysChild.Submitted & "," & _
                       " stmLastRejectReason = '" & ws_LastRejectReason & "'," & _
                       " stmStatusReason = '" & ls_RjRsn & "'," & _
                       " stmStatusDate = '" & Format(gdt_SQLDate, "yyyy-MM-dd") & "'" & _
                       " WHERE stmID = " & wl_StmID

            OAccessTrans.UpdateStatement(ls_Query)
            ' Every row in the range is set back to Submitted and linked to this submission,
            ' including the Rejected rows that wp_Retrieve listed.
            For Each ls_Table_row In ll_WeekList.Rows
                ls_Query = "UPDATE Timesheet SET " & _
                         " stmID = " & wl_StmID & "," & _
                         " tmStatus_SyscID = " & eSysChild.Submitted & "" & _
                         " WHERE tmID = " & ls_Table_row.Item("tmID") & ""
                OAccessTrans.UpdateStatement(ls_Query)
            Next

            ' wp_EditExpense updates the claim keyed by the wl_SEID that wp_Retrieve found, within
            ' this transaction; its rethrown errors roll everything back.
            If (chkSubExpense.CheckState = CheckState.Checked) Then
                wp_EditExpense()
            End If

            ' Holiday dates from the employee's list that fall inside the range and still have no
            ' Timesheet row are inserted with hllID and this stmID.
            For Each ldr_row In ll_HoliList.Rows

                ll_WeekListCondition = New ClsConditionBuilder
                ls_Query = "SELECT tmID FROM Timesheet "
                ll_WeekListCondition.BaseQuery = ls_Query
                ll_WeekListCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_row.Item("hllDate"), Nothing, True)
                ll_WeekListCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = ll_WeekListCondition.GetQuery
                ll_TmID = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Query)), 0, OAccessTrans.GetSingleValue(ls_Query))

                If ll_TmID = 0 Then

                    ls_Query = "INSERT INTO Timesheet(tmDate,empID,hllID,tmStatus_syscID,stmID) " & _
                                           " VALUES('" & Format(ldr_row.Item("hllDate"), "yyyy-MM-dd") & "'," & "" & gl_EmpID & "," & ldr_row.Item("hllID") & "," & "" & eSysChild.Submitted & "," & wl_StmID & ")"
                    OAccessTrans.InsertStatement(ls_Query)

                ElseIf ll_TmID <> 0 Then
                    ' No need to update if the row is present.
                End If
            Next

            ' Same leave lookup as in wp_Add: one Approved leave that overlaps the range, ends
            ' inclusive.
            ll_TmDaysCondition = New ClsConditionBuilder
            ls_Query = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            ll_TmDaysCondition.BaseQuery = ls_Query
            ll_TmDaysCondition.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
            ll_TmDaysCondition.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value.Date, Nothing, True)
            ll_TmDaysCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ll_TmDaysCondition.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)

            ls_Query = ll_TmDaysCondition.GetQuery
            wl_RLID = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Query)), 0, OAccessTrans.GetSingleValue(ls_Query))

            ls_Query = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " FROM RequestLeave WHERE rlID = " & wl_RLID
            wl_NoofDays = OAccessTrans.GetSingleValue(ls_Query)
            ' As in wp_Add, no approved leave commits here and skips the leave step and the
            ' success message.
            If wl_RLID = 0 Then
                OAccessTrans.CommitTransaction()
                Exit Sub
            Else
                wl_NoofDays = wl_NoofDays + 1
            End If


            ' A NULL rlFromDate becomes an empty string, and assigning that to a Date raises an
            ' error, which rolls the save back.
            ls_Query = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_RLID
            ls_fromdate = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Query)), "", OAccessTrans.GetSingleValue(ls_Query))

            Dim ll_CountDay As Integer

            Dim ldt_StartDate As Date


            Dim ldr_Day As DataRow


            ldt_StartDate = ls_fromdate

            ldt_LeaveList = New DataTable
            ldt_LeaveList.Columns.Add.ColumnName = "Date"
            ldt_LeaveList.Columns("Date").DataType = GetType(System.DateTime)
            ' Leave days run from rlFromDate for the inclusive span, so, as in wp_Add, they are
            ' not limited to the picker range.
            For ll_CountDay = 0 To wl_NoofDays - 1
                ldr_Day = ldt_LeaveList.NewRow
                ldr_Day.Item("Date") = ldt_StartDate.AddDays(ll_CountDay)
                ldt_LeaveList.Rows.Add(ldr_Day)
            Next


            For Each ldr_Day In ldt_LeaveList.Rows

                ll_WeekListCondition = New ClsConditionBuilder
                ls_Query = "SELECT tmID FROM Timesheet "
                ll_WeekListCondition.BaseQuery = ls_Query
                ll_WeekListCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Day.Item("Date"), Nothing, True)
                ll_WeekListCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = ll_WeekListCondition.GetQuery
                wl_TmID = OAccessTrans.GetSingleValue(ls_Query)


                If wl_TmID = 0 Then
                    ls_Query = "INSERT INTO Timesheet(tmDate,empID,rlID,tmStatus_syscID,stmID) " + _
                                   " VALUES('" & Format(ldr_Day.Item("Date"), "yyyy-MM-dd") & "'," & gl_EmpID & "," & wl_RLID & "," & eSysChild.Submitted & "," & wl_StmID & ")"
                    OAccessTrans.InsertStatement(ls_Query)
                ElseIf wl_TmID <> 0 Then
                    ls_Query = "UPDATE Timesheet SET " & _
                                 " stmID = " & wl_StmID & "," & _
                                 " rlID = " & wl_RLID & "," & _
                                 " empID = " & gl_EmpID & "," & _
                                 " tmStatus_SyscID = " & eSysChild.Submitted & _
                                 " WHERE tmID = " & wl_TmID
                    OAccessTrans.UpdateStatement(ls_Query)
                End If
            Next

            OAccessTrans.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")
            Exit Sub

        Catch ex As Exception
            ' The rollback covers the header update and the Timesheet, holiday, leave and expense
            ' writes alike.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            ls_Query = vbNullString
        End Try

    End Sub

    ''' <summary>
    ''' IMaster's fill entry; it delegates to wp_FillSubTms, which lists all of the employee's
    ''' submissions.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' Fill the Datagrid with all rows available.
            wp_FillSubTms()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Loads the submission keyed by wl_StmID into the controls and into the fields the save path
    ''' reads: wl_Status decides whether validation runs, wl_SEID points wp_EditExpense at the
    ''' claim, and ws_LastRejectReason carries the reason into wp_Edit. NULL columns fall back to
    ''' the server date, empty text or unchecked. It must run after wl_StmID is set; with no
    ''' matching row the controls keep what they had.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_Query As String
        Dim ls_Table_row As DataRow
        Dim ll_current_log_empid As Long
        Dim ll_WeekList As New DataTable
        Dim ll_ModID As Long
        Dim ldt_TimeList As New DataTable

        Try

            ls_Query = "SELECT stmID,stmDate,stmFromDate,stmToDate,stmNotes,stmExpense, stmStatus_syscID,stmStatusReason,stmLastRejectReason " & _
                               " FROM SubmitTimesheet" & _
                               " WHERE stmID = " & wl_StmID

            clsDataStore.Access.FillStatement(ls_Query, ll_WeekList)
            If ll_WeekList.Rows.Count > 0 Then
                If ll_WeekList.Rows(0).IsNull("stmDate") Then
                    dtpSubDate.Value = gdt_SQLDate
                Else
                    dtpSubDate.Value = ll_WeekList.Rows(0).Item("stmDate")
                End If

                If ll_WeekList.Rows(0).IsNull("stmFromDate") Then
                    dtpFromDate.Value = gdt_SQLDate
                Else
                    dtpFromDate.Value = ll_WeekList.Rows(0).Item("stmFromDate")
                End If

                If ll_WeekList.Rows(0).IsNull("stmToDate") Then
                    dtpToDate.Value = gdt_SQLDate
                Else
                    dtpToDate.Value = ll_WeekList.Rows(0).Item("stmToDate")
                End If

                If ll_WeekList.Rows(0).IsNull("stmNotes") Then
                    txtNotes.Text = ""
                Else
                    Me.txtNotes.Text = ll_WeekList.Rows(0).Item("stmNotes")
                End If
                If ll_WeekList.Rows(0).IsNull("stmExpense") Then
                    chkSubExpense.CheckState = CheckState.Unchecked
                Else
                    ' stmExpense holds the CheckState number that wp_Add wrote ('1' or '0'),
                    ' converted here to a Boolean.
                    chkSubExpense.Checked = ll_WeekList.Rows(0).Item("stmExpense")
                End If
                ' The expense claim that wp_AddExpense made with this submission has the same
                ' employee and dates. wp_EditExpense resubmits it through wl_SEID; 0 when none.
                ls_Query = "SELECT SubmitExpense.seID FROM SubmitExpense, SubmitTimesheet " & _
                           " WHERE SubmitExpense.empID = SubmitTimesheet.empID" & _
                           " AND SubmitExpense.seFromDate = SubmitTimesheet.stmFromDate" & _
                           " AND SubmitExpense.seToDate = SubmitTimesheet.stmToDate" & _
                           " AND SubmitTimesheet.stmID = ?"
                wl_SEID = clsDataStore.Access.GetSingleValue(ls_Query, New Object() {wl_StmID})

                If ll_WeekList.Rows(0).IsNull("stmStatus_syscID") Then
                    wl_Status = 0
                Else
                    wl_Status = ll_WeekList.Rows(0).Item("stmStatus_syscID")
                End If
                If ll_WeekList.Rows(0).IsNull("stmStatusReason") Then
                    ws_StatusReason = ""
                    txtRjReason.Text = ""
                Else
                    ' Shown as is in txtRjReason, while the copy kept for SQL has its quotes
                    ' doubled.
                    ws_StatusReason = ll_WeekList.Rows(0).Item("stmStatusReason")
                    ws_LastRejectReason = ws_StatusReason.Replace("'", "''")
                    txtRjReason.Text = ws_StatusReason
                End If
            End If


            ' Status 5 lists the employee's Rejected Timesheet days linked to this submission, in
            ' date order, with nothing selected at first.
            If wl_Status = 5 Then
                lblRejectedDates.Visible = True
                lbRejectedDates.Visible = True
                lblRjRsn.Visible = True
                txtRjReason.Visible = True
                ls_Query = "SELECT tmID,tmDate FROM Timesheet " & _
                           " WHERE empID = " & gl_EmpID & _
                           " AND tmStatus_syscID = " & eSysChild.Rejected & _
                           " AND stmID = " & wl_StmID & _
                           " ORDER BY tmDate "
                clsDataStore.Access.FillStatement(ls_Query, ldt_TimeList)
                lbRejectedDates.DataSource = ldt_TimeList
                lbRejectedDates.DisplayMember = "tmDate"
                lbRejectedDates.ValueMember = "tmID"
                If lbRejectedDates.Items.Count > 0 Then
                    lbRejectedDates.SelectedIndex = -1
                End If
            Else
                lblRejectedDates.Visible = False
                lbRejectedDates.Visible = False
                txtRjReason.Visible = False
                lblRjRsn.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            ls_Query = vbNullString
            ll_WeekList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Clears the global reference to this form once it closes, so that reference no longer points
    ''' at the closed instance.
    ''' </summary>
    Private Sub frmSubmitTimesheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            objfrmSubmitTimesheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub


#Region " Page Level Methods "

    ''' <summary>
    ''' Rights come first, then the grid: a preset StmID shows only that submission, otherwise all
    ''' of the employee's submissions are shown. wp_AddTblStyles must run after the grid has a
    ''' DataSource, because it styles columns by index. The pickers are set last, to the server
    ''' date.
    ''' </summary>
    Private Sub frmSubmitTimesheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_CheckRightsOnLoad()
            If wl_StmID > 0 Then

                wp_FillGridByStmID()
            Else
                wp_Fill()
            End If

            wp_AddTblStyles()
            dtpSubDate.Value = gdt_SQLDate
            dtpFromDate.Value = gdt_SQLDate
            dtpToDate.Value = gdt_SQLDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new entry and drops the grid selection, so no row looks loaded.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            grdSubTms.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Validates, then adds when wl_StmID is 0 and edits otherwise. wp_Add and wp_Edit handle their
    ''' own errors, so the form is cleared and refilled even after a rolled-back save, while a
    ''' failed validation leaves the entry on screen. The cursor is reset after the Try, so it
    ''' returns to the arrow on every path.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() Then
                'If saving a record with ID = 0, invoke wp_Add. Else wp_Edit
                If wl_StmID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                wp_Clear()
                wp_Fill()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            wp_Delete()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Order matters: wp_Clear runs first because it zeroes wl_StmID and wl_Status, then the key is
    ''' read from the clicked row and wp_Retrieve loads it. Toolbar item 2 stays enabled only when
    ''' the loaded status is 5, and then only if the rights left it enabled.
    ''' </summary>
    Private Sub grdSubTms_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSubTms.CellClick
        Try

            If grdSubTms.RowCount > 0 Then
                wp_Clear()
                wp_CheckRightsOnGridClick()
                wl_StmID = grdSubTms.Item("stmID", grdSubTms.CurrentRow.Index).Value
                wp_Retrieve()

                If wl_Status <> 5 Then
                    tsSubTimesheet.Items(2).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try


    End Sub


    ''' <summary>
    ''' Recomputes wl_NoofDays as the inclusive length of the range: with To three days after From,
    ''' DateDiff(To, From) is -3, negated to 3, plus 1 gives 4. The Int16 holds at most 32767, so a
    ''' wider span raises an overflow, which is caught and shown.
    ''' </summary>
    Private Sub dtpFromDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFromDate.ValueChanged
        Try
            Dim ll_no_days As Int16
            ll_no_days = DateDiff(DateInterval.Day, dtpToDate.Value, dtpFromDate.Value)
            wl_NoofDays = ll_no_days * -1
            wl_NoofDays = wl_NoofDays + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same count as the From handler, so a change to either picker keeps wl_NoofDays current.
    ''' </summary>
    Private Sub dtpToDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpToDate.ValueChanged
        Try

            Dim ll_no_days As Int16
            ll_no_days = DateDiff(DateInterval.Day, dtpToDate.Value, dtpFromDate.Value)
            wl_NoofDays = ll_no_days * -1
            wl_NoofDays = wl_NoofDays + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens the summary dialog for the picker range, passed as yyyy-MM-dd strings; tsbView_Click
    ''' does the same from the toolbar.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim obj As New frmSubTmsSummary
            obj.FromDate = Format(dtpFromDate.Value.Date, "yyyy-MM-dd")
            obj.ToDate = Format(dtpToDate.Value.Date, "yyyy-MM-dd")
            obj.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Drops the search filters and lists all of the employee's submissions again.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillSubTms()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim obj As New frmSubTmsSummary
            obj.FromDate = Format(dtpFromDate.Value.Date, "yyyy-MM-dd")
            obj.ToDate = Format(dtpToDate.Value.Date, "yyyy-MM-dd")
            obj.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region " Custom Procedures "

    ''' <summary>
    ''' Lists the employee's submissions by stmDate. The LEFT JOIN supplies the status name and
    ''' keeps rows whose status has no sysChild match. The column order must match the indexes used
    ''' in wp_AddTblStyles.
    ''' </summary>
    Private Sub wp_FillSubTms()
        Dim ls_Query As String
        Try

            ls_Query = "SELECT SubmitTimesheet.stmID,SubmitTimesheet.empID, " & _
                           "SubmitTimesheet.stmDate,SubmitTimesheet.stmFromDate, " & _
                           "SubmitTimesheet.stmToDate,syschild.syscName,SubmitTimesheet.stmNotes, " & _
                           "SubmitTimesheet.stmExpense" & _
                           " FROM SubmitTimesheet " & _
                           " LEFT JOIN sysChild " & _
                           " ON SubmitTimesheet.stmStatus_syscID = syschild.syscID " & _
                           " WHERE SubmitTimesheet.empID = " & gl_EmpID & " ORDER BY stmDate "
            grdSubTms.DataSource = clsDataStore.Access.FillStatement(ls_Query)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            ls_Query = vbNullString
        End Try

    End Sub
    ''' <summary>
    ''' Styles columns by position to match the shared SELECT: 0 stmID and 1 empID are hidden; 2
    ''' stmDate, 3 stmFromDate, 4 stmToDate, 5 status name and 6 stmNotes are shown read-only; 7
    ''' stmExpense is hidden. Adding or reordering columns in the three grid queries shifts these
    ''' indexes.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            With grdSubTms
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 95
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "From Date"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "To Date"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Status"
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Notes"
                .Columns(6).Width = 148
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

#Region "Can Delete"

    ''' <summary>
    ''' Passes CanDeleteStatements a count of the Timesheet rows linked to this submission, and its
    ''' answer decides the delete. On an exception the function returns its default False, so the
    ''' delete is refused.
    ''' </summary>
    Private Function wf_CheckCanDeleted() As Boolean
        Dim col As New Collection
        Try
            col.Add("SELECT COUNT(1) FROM Timesheet WHERE stmID = " & wl_StmID)
            If clsDataStore.Access.CanDeleteStatements(col) Then
                wf_CheckCanDeleted = True
            Else
                wf_CheckCanDeleted = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " wp_CheckCanDelete() ")
            Exit Function
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Runs inside wp_Add's transaction. It reads the employee's Expense rows dated in the range
    ''' outside the transaction, inserts a Submitted SubmitExpense header with the same dates, then
    ''' links each of those expenses to it. Errors are rethrown so that wp_Add rolls back
    ''' everything.
    ''' </summary>
    Private Sub wp_AddExpense()
        Dim lo_selectCondition As New ClsConditionBuilder
        Dim ls_fromdate, ls_todate, ls_SubDate, ls_Query As String
        Dim ldr_Day As DataRow
        Dim ldt_ExpList As New DataTable
        Dim ldt_WeekListCondition As New ClsConditionBuilder

        Try

            ls_SubDate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_fromdate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_todate = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"

            ls_Query = "SELECT expID,expDate FROM Expense "

            lo_selectCondition.BaseQuery = ls_Query
            lo_selectCondition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
            lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            ls_Query = lo_selectCondition.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, ldt_ExpList)

            ls_Query = "INSERT INTO SubmitExpense(seDate,empID,seFromDate,seToDate,seStatus_syscID)" + _
                       " VALUES(" & ls_SubDate & "," & gl_EmpID & "," & ls_fromdate & "," & ls_todate & "," & eSysChild.Submitted & ")"

            ' Kept in wl_SEID, because each Expense update below stores it.
            wl_SEID = OAccessTrans.InsertStatement(ls_Query)

            ' One UPDATE per fetched row, keyed by date and employee rather than expID, so rows
            ' sharing a date are all updated on the first pass and set to the same values again on
            ' later ones.
            For Each ldr_Day In ldt_ExpList.Rows
                lo_selectCondition = New ClsConditionBuilder
                ls_Query = "UPDATE Expense SET seID = " & wl_SEID & ", " & _
                          "expStatus_SyscID = " & eSysChild.Submitted & ""

                lo_selectCondition.BaseQuery = ls_Query
                lo_selectCondition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Day.Item("expDate"), Nothing, True)
                lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_selectCondition.GetQuery
                OAccessTrans.UpdateStatement(ls_Query)
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Resubmits the claim keyed by wl_SEID inside wp_Edit's transaction. It rewrites the claim's
    ''' dates and status, clears seStatusReason, stores ws_LastRejectReason as seLastRejectReason,
    ''' and relinks every Expense dated in the new range. Errors are rethrown so that wp_Edit rolls
    ''' back.
    ''' </summary>
    Private Sub wp_EditExpense()
        Dim lo_selectCondition As New ClsConditionBuilder
        Dim ls_SubDate, ls_fromdate, ls_todate, ls_Notes, ls_Name, ls_Query As String
        Dim ldr_Day As DataRow
        Dim ldt_ExpList As New DataTable
        Dim ldt_WeekListCondition As New ClsConditionBuilder

        Try
            ls_SubDate = "'" & Format(dtpSubDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_fromdate = "'" & Format(dtpFromDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_todate = "'" & Format(dtpToDate.Value.Date, "yyyy-MM-dd") & "'"
            ls_Name = ""

            ls_Query = "SELECT expID,expDate FROM Expense "

            lo_selectCondition.BaseQuery = ls_Query
            lo_selectCondition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            ls_Query = lo_selectCondition.GetQuery
            clsDataStore.Access.FillStatement(ls_Query, ldt_ExpList)

            ls_Query = "UPDATE SubmitExpense SET seDate = " & ls_SubDate & ", " & _
                                                 "SeFromDate = " & ls_fromdate & ", " & _
                                                 "SeToDate = " & ls_todate & ", " & _
                                                 "seStatus_syscID = " & eSysChild.Submitted & ", " & _
                                                 "seStatusReason = '" & ls_Name & "', " & _
                                                 "seLastRejectReason = '" & ws_LastRejectReason & "' " & _
                                                 "WHERE seID = " & wl_SEID

            OAccessTrans.UpdateStatement(ls_Query)

            For Each ldr_Day In ldt_ExpList.Rows
                lo_selectCondition = New ClsConditionBuilder
                ls_Query = "UPDATE Expense SET seID = " & wl_SEID & ", " & _
                          "expStatus_SyscID = " & eSysChild.Submitted & ""

                lo_selectCondition.BaseQuery = ls_Query
                lo_selectCondition.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Day.Item("expDate"), Nothing, True)
                lo_selectCondition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                ls_Query = lo_selectCondition.GetQuery
                OAccessTrans.UpdateStatement(ls_Query)
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Enables toolbar items 0 and 2 from the module rights; with a gl_ProfileID of -1 nothing
    ''' changes. The two blocks come down to wb_Add alone: when Add is false both items are disabled
    ''' whatever Modify is; when Add is true the first block enables them and the second can only
    ''' enable them again.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                gp_CheckModuleRights(2, wb_Add, wb_Modify, wb_Delete)
                If Not wb_Add Then
                    tsSubTimesheet.Items(0).Enabled = False
                    tsSubTimesheet.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsSubTimesheet.Items(0).Enabled = True
                    tsSubTimesheet.Items(2).Enabled = True
                End If

                If Not wb_Modify And Not wb_Add Then
                    tsSubTimesheet.Items(0).Enabled = False
                    tsSubTimesheet.Items(2).Enabled = False
                ElseIf wb_Modify And wb_Add = True Then
                    tsSubTimesheet.Items(0).Enabled = True
                    tsSubTimesheet.Items(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Item 2 follows wb_Modify as last set by wp_CheckRightsOnLoad; the grid click may still
    ''' disable it afterwards, depending on the status.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID <> -1 Then

                If wb_Modify = True Then
                    tsSubTimesheet.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    tsSubTimesheet.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same columns as wp_FillSubTms, but filtered by wl_StmID only, not by employee, so the preset
    ''' submission is shown whoever owns it.
    ''' </summary>
    Private Sub wp_FillGridByStmID()
        Dim ls_Query As String

        Try
            ls_Query = "SELECT SubmitTimesheet.stmID,SubmitTimesheet.empID, " & _
                     "SubmitTimesheet.stmDate,SubmitTimesheet.stmFromDate, " & _
                     "SubmitTimesheet.stmToDate,syschild.syscName,SubmitTimesheet.stmNotes, " & _
                     "SubmitTimesheet.stmExpense" & _
                     " FROM SubmitTimesheet " & _
                     " LEFT JOIN sysChild " & _
                     " ON SubmitTimesheet.stmStatus_syscID = syschild.syscID " & _
                     " WHERE SubmitTimesheet.stmID = " & wl_StmID
            grdSubTms.DataSource = clsDataStore.Access.FillStatement(ls_Query)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Filters the employee's submissions by the checked search pickers. From alone matches
    ''' stmFromDate exactly, To alone matches stmToDate exactly, both keep submissions that lie
    ''' wholly inside the span, and neither lists them all. ORDER BY is appended after GetQuery so
    ''' that it follows the added conditions.
    ''' </summary>
    Private Sub wp_Search()
        Dim ls_Query As String
        Dim ls_FromDate As String
        Dim ls_ToDate As String
        Dim lo_ConditionBuilder As New ClsConditionBuilder

        Try

            ls_Query = "SELECT SubmitTimesheet.stmID,SubmitTimesheet.empID, " & _
                       "SubmitTimesheet.stmDate,SubmitTimesheet.stmFromDate, " & _
                       "SubmitTimesheet.stmToDate,syschild.syscName,SubmitTimesheet.stmNotes, " & _
                       "SubmitTimesheet.stmExpense" & _
                       " FROM SubmitTimesheet " & _
                       " LEFT JOIN sysChild " & _
                       " ON SubmitTimesheet.stmStatus_syscID = syschild.syscID " & _
                       " WHERE SubmitTimesheet.empID = " & gl_EmpID
            lo_ConditionBuilder.BaseQuery = ls_Query

            If (dtpSFromDate.Checked = True And dtpSToDate.Checked = False) Then
                lo_ConditionBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSFromDate.Value.Date, Nothing, True)
            End If

            If (dtpSFromDate.Checked = False And dtpSToDate.Checked = True) Then
                lo_ConditionBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True)
            End If

            If (dtpSFromDate.Checked = True And dtpSToDate.Checked = True) Then
                lo_ConditionBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpSFromDate.Value.Date, Nothing, True)
                lo_ConditionBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpSToDate.Value.Date, Nothing, True)
            End If

            ls_Query = lo_ConditionBuilder.GetQuery
            ls_Query = ls_Query & " ORDER BY stmDate"
            grdSubTms.DataSource = clsDataStore.Access.FillStatement(ls_Query)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

#End Region

End Class
