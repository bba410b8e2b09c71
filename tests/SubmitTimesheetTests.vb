''' <summary>My > Timesheet: submit a period, month view, forgot-timesheet request; My > Pending Task; the daily timesheet.</summary>
Public Class SubmitTimesheetTests
    Implements IDisposable

    ''' <summary>Closes the screens a test opened, so the next test's menu click opens them afresh.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears any dialog callback a test set. Without this, a later test's dialogs would be
        ' handed to a stale lambda instead of being closed by the catcher.
        OnForm = Nothing
        ' Only MDI children are closed, so the main window stays. The list is copied with ToList
        ' first, because closing a form removes it from Application.OpenForms while the loop is
        ' reading it.
        For Each lo_Form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.IsMdiChild).ToList()
            lo_Form.Close()
        Next
        ' Lets the close messages run, so the next test's menu click finds no old screen and opens
        ' a new one.
        Pump()
    End Sub

    ''' <summary>A day's entry as the timesheet screen stores it: a Timesheet row and one TimeSheetDetail row on the test project and a task counted in working hours.</summary>
    Private Shared Function AddDay(ByVal day As Date, ByVal hours As Double, Optional ByVal empID As Long = 1) As Long
        ' Each call adds another Task row, so two calls give two Coding tasks. The detail row
        ' below picks the newest one through MAX(tsID).
        clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName, tsISActive, tsIncludeInWrkHrs) VALUES ('Coding', 1, 1)")
        ' The same hours go to the Timesheet row and to its single detail row, so the day total
        ' and the detail sum agree. Overtime is always zero here.
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, tmNoOfHours, tmOTHours, empID) VALUES (?, ?, 0, ?)", New Object() {day, hours, empID})
        ' The new row's id is read back as MAX(tmID). This holds because each test works on its
        ' own fresh database and inserts one row at a time.
        Dim ll_TmID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(tmID) FROM Timesheet"))
        ' PMID 1 is taken to be the project that OpenMain inserts into the fresh database.
        clsDataStore.Access.InsertStatement("INSERT INTO TimeSheetDetail (tmID, PMID, tsID, tmdNoOfHours) VALUES (?, 1, (SELECT MAX(tsID) FROM Task), ?)", New Object() {ll_TmID, hours})
        Return ll_TmID
    End Function

    ''' <summary>A second employee reporting to galbetia; returns its empID.</summary>
    Private Shared Function AddReportee() As Long
        ' The reporting manager is empID 1, the seed employee the tests log in as. The name
        ' Reportee is what the grids in later tests are checked against.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empLoginID, empPassword, profID, empIsActive, empReportingMngr_empID) VALUES ('Reportee', 'rep', 'rep', 1, 1, 1)")
        Return CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(empID) FROM Employee"))
    End Function

    ''' <summary>
    ''' Opens the submit screen through its menu item, sets the period and saves. The form is
    ''' returned so a test can read its grid or click again.
    ''' </summary>
    Private Shared Function Submit(ByVal from As Date, ByVal [to] As Date) As frmSubmitTimesheet
        Dim lo_Form As frmSubmitTimesheet = CType(ClickMenu("tsmiSubmitTimesheet"), frmSubmitTimesheet)
        lo_Form.dtpFromDate.Value = from
        lo_Form.dtpToDate.Value = [to]
        lo_Form.btnSave.PerformClick()
        ' Message boxes raised by the save are answered by the catcher's timer, which only runs
        ' while messages are pumped.
        Pump()
        Return lo_Form
    End Function

    <Fact>
    Public Sub SubmitsAPeriodForTheReportingManager()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        AddDay(#3/3/2015#, 6)
        Dim lo_Form As frmSubmitTimesheet = Submit(#3/2/2015#, #3/3/2015#)
        ' empID 1 is the logged-in employee, so this is the submission just saved.
        Dim ldt_Sub As DataTable = clsDataStore.Access.FillStatement("SELECT stmID, stmStatus_syscID FROM SubmitTimesheet WHERE empID = 1")
        Assert.Equal(1, ldt_Sub.Rows.Count)
        Assert.Equal(CLng(eSysChild.Submitted), CLng(ldt_Sub.Rows(0)("stmStatus_syscID")))
        ' Both entered days must now carry the new submission's stmID and the Submitted status:
        ' one row per AddDay call, 2 in all.
        Assert.Equal(2L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Timesheet WHERE stmID = ? AND tmStatus_syscID = ?",
                                                                    New Object() {ldt_Sub.Rows(0)("stmID"), CLng(eSysChild.Submitted)})))
        Assert.Equal(1, lo_Form.grdSubTms.Rows.Count)
        ' Column 5 of the submitted-periods grid holds the status text.
        Assert.Equal("Submitted", CStr(lo_Form.grdSubTms.Rows(0).Cells(5).Value))
    End Sub

    <Fact>
    Public Sub MonthViewShowsTheHoursOfEachDay()
        OpenMain()
        ' 7.456 hours is expected to show rounded to two decimals, as "7.46 Hrs " including the
        ' trailing space.
        AddDay(#3/2/2015#, 7.456)
        Dim lo_Form As frmMonthView = CType(ClickMenu("tsmiMonthView"), frmMonthView)
        Dim lo_Appts = lo_Form.UmvsMonthview.CalendarInfo.Appointments
        ' Passing AllMessages makes a failure print any message box text the screen raised while
        ' loading.
        Assert.True(1 = lo_Appts.Count, AllMessages())
        Assert.Equal(#3/2/2015#, lo_Appts(0).StartDateTime.Date)
        Assert.Equal("7.46 Hrs ", lo_Appts(0).Subject)
    End Sub

    <Fact>
    Public Sub ForgotTimesheetRequestIsStoredAsSubmittedForTheReportingManager()
        OpenMain()
        Dim ll_Mngr As Long = AddReportee()
        ' The new employee becomes the logged-in user's manager. The stored request must therefore
        ' carry that id, not 1.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empReportingMngr_empID = ? WHERE empID = 1", New Object() {ll_Mngr})
        Dim lo_Form As frmForgotTimesheetRequest = CType(ClickMenu("tsmiForgotTimesheet"), frmForgotTimesheetRequest)
        ' Three days back keeps the date in the past, which the request screen requires.
        lo_Form.dtpTimesheetDate.Value = Today.AddDays(-3)
        lo_Form.txtReason.Text = "Was travelling"
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        Dim ldt_Req As DataTable = clsDataStore.Access.FillStatement("SELECT ftrStatus_syscID, ftrReportingMngr_empID FROM ForgotTimesheetRequest WHERE empID = 1")
        Assert.Equal(CLng(eSysChild.Submitted), CLng(ldt_Req.Rows(0)("ftrStatus_syscID")))
        Assert.Equal(ll_Mngr, CLng(ldt_Req.Rows(0)("ftrReportingMngr_empID")))
        Assert.Equal(1, lo_Form.grdForgotTimesheet.Rows.Count)
    End Sub

    <Fact>
    Public Sub PendingTaskListsWhatWaits()
        OpenMain()
        Dim ll_Rep As Long = AddReportee()
        ' The reportee's submitted period waits for the logged-in manager, so it is expected as
        ' the first pending row.
        clsDataStore.Access.InsertStatement("INSERT INTO SubmitTimesheet (empID, stmDate, stmFromDate, stmToDate, stmStatus_syscID) VALUES (?, ?, ?, ?, ?)",
                                            New Object() {ll_Rep, #3/9/2015#, #3/2/2015#, #3/6/2015#, CLng(eSysChild.Submitted)})
        ' the user's own forgot-timesheet request, approved and not yet used
        Dim lo_Request As frmForgotTimesheetRequest = CType(ClickMenu("tsmiForgotTimesheet"), frmForgotTimesheetRequest)
        lo_Request.dtpTimesheetDate.Value = Today.AddDays(-3)
        lo_Request.txtReason.Text = "Was travelling"
        lo_Request.btnSave.PerformClick()
        ' Updates every request row; the fresh database holds only the one just saved.
        clsDataStore.Access.UpdateStatement("UPDATE ForgotTimesheetRequest SET ftrStatus_syscID = ?", New Object() {CLng(eSysChild.Approved)})
        Dim lo_Form As frmPopup = CType(ClickMenu("tsmiPendingTask"), frmPopup)
        ' The pending grid's columns are read by their captions, "Approval For", "From" and
        ' "Status", which are the table's column names.
        Dim ldt_Rows As DataTable = CType(lo_Form.grdReportsMy.DataSource, DataTable)
        Assert.True(2 = ldt_Rows.Rows.Count, AllMessages())
        Assert.Equal("Timesheet", CStr(ldt_Rows.Rows(0)("Approval For")))
        Assert.Equal("Reportee", CStr(ldt_Rows.Rows(0)("From")))
        Assert.Equal("Forgot Timesheet", CStr(ldt_Rows.Rows(1)("Approval For")))
        Assert.Equal("Approved", CStr(ldt_Rows.Rows(1)("Status")))
    End Sub

    <Fact>
    Public Sub DailyTimesheetShowsTheReporteesDayFromTheApproval()
        OpenMain()
        Dim ll_Rep As Long = AddReportee()
        ' Being the first SubmitTimesheet row in a fresh database, this submission gets stmID 1,
        ' which the update below relies on.
        clsDataStore.Access.InsertStatement("INSERT INTO SubmitTimesheet (empID, stmDate, stmFromDate, stmToDate, stmStatus_syscID) VALUES (?, ?, ?, ?, ?)",
                                            New Object() {ll_Rep, #3/9/2015#, #3/2/2015#, #3/6/2015#, CLng(eSysChild.Submitted)})
        Dim ll_TmID As Long = AddDay(#3/2/2015#, 8, ll_Rep)
        ' The entry is tied to the submission by hand, as a save on the submit screen would do.
        clsDataStore.Access.UpdateStatement("UPDATE Timesheet SET stmID = 1, tmStatus_syscID = ? WHERE tmID = ?", New Object() {CLng(eSysChild.Submitted), ll_TmID})
        Dim lo_Approve As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        Assert.True(1 = lo_Approve.grdApp.RowCount, AllMessages())
        ' Setting CurrentCell raises no CellClick. Raise then calls OnCellClick, so the form's
        ' handler sees row 0 as chosen before the Daily Timesheet item is clicked.
        lo_Approve.grdApp.CurrentCell = lo_Approve.grdApp.Rows(0).Cells("empName")
        Raise(lo_Approve.grdApp, "OnCellClick", New DataGridViewCellEventArgs(lo_Approve.grdApp.CurrentCell.ColumnIndex, 0))
        lo_Approve.tsmiDlyTimesheet.PerformClick()
        Pump()
        ' The daily screen is read from the global it is stored in, not from the forms list.
        Dim lo_Daily As frmDailyTimesheet = objfrmDailyTimesheet
        Assert.True(lo_Daily IsNot Nothing, AllMessages())
        Assert.Equal("Reportee", lo_Daily.lblEmp.Text)
        Assert.Equal(1, lo_Daily.udvDay.CalendarInfo.Appointments.Count)
        ' Total is written with three spaces before the hours: 8 from the single detail row.
        Assert.Equal("Total hrs   8", lo_Daily.lblTotal.Text)
        ' Exactly one message box is expected by this point; AllMessages shows them all if the
        ' count differs.
        Assert.True(1 = Messages.Count, AllMessages())
        ' another day of the period, with a link whose file is gone
        ll_TmID = AddDay(#3/3/2015#, 5, ll_Rep)
        ' The path does not exist, so asking to view the linked file must report it as moved or
        ' deleted.
        clsDataStore.Access.InsertStatement("INSERT INTO LinkTimesheet (tmID, ltmFilePath, ltmFilename) VALUES (?, '/nonexistent/plan.txt', 'plan.txt')", New Object() {ll_TmID})
        ' The month calendar's active day is moved to the second entered day, then its click is
        ' raised so the screen reloads that day.
        lo_Daily.umvmMonth.CalendarInfo.ActiveDay = lo_Daily.umvmMonth.CalendarInfo.GetDay(#3/3/2015#, True)
        Raise(lo_Daily.umvmMonth, "OnClick", EventArgs.Empty)
        ' 5 is the hours of the second day's only detail row.
        Assert.Equal("Total hrs   5", lo_Daily.lblTotal.Text)
        Assert.Equal(1, lo_Daily.grdLink.RowCount)
        Raise(lo_Daily.btnView, "OnClick", EventArgs.Empty)
        Assert.Contains("File is moved or deleted", AllMessages())
    End Sub

    ''' <summary>Raises a control's event as a user's click does (On... of the control's own class chain).</summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        ' Starts from the runtime type. With DeclaredOnly, each pass looks only at one class's own
        ' methods and then steps to its base.
        Dim lo_Type As Type = control.GetType()
        Dim lo_Method As Reflection.MethodInfo = Nothing
        ' Stops at the nearest class declaring the method. A name no class declares ends in a
        ' NullReferenceException once BaseType runs out.
        Do While lo_Method Is Nothing
            lo_Method = lo_Type.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            lo_Type = lo_Type.BaseType
        Loop
        ' The On... methods take one EventArgs, passed as the only argument.
        lo_Method.Invoke(control, New Object() {args})
        Pump()
    End Sub

    <Fact>
    Public Sub SubmitSummaryListsTheDaysWithAndWithoutTimesheet()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        Dim lo_Form As frmSubmitTimesheet = CType(ClickMenu("tsmiSubmitTimesheet"), frmSubmitTimesheet)
        lo_Form.dtpFromDate.Value = #3/2/2015#
        lo_Form.dtpToDate.Value = #3/3/2015#
        Dim lo_Rows As DataTable = Nothing
        ' The summary opens as a modal dialog. The catcher calls this callback, which keeps the
        ' grid's table and closes the dialog so tsbView's click can return.
        OnForm = Sub(f)
                     lo_Rows = CType(CType(f, frmSubTmsSummary).grdReports.DataSource, DataTable)
                     f.Close()
                 End Sub
        lo_Form.tsbView.PerformClick()
        Pump()
        Assert.True(lo_Rows IsNot Nothing, AllMessages())
        ' One row per day of the two-day range: the entered day, then the empty one.
        Assert.Equal(2, lo_Rows.Rows.Count)
        ' 8 hours from the single AddDay call.
        Assert.Equal(8.0, CDbl(lo_Rows.Rows(0)("Total No of Hrs")))
        Assert.Equal("Timesheet not filled", CStr(lo_Rows.Rows(1)("Remarks")))
    End Sub

    <Fact>
    Public Sub SubmitRefusesOverlapsGapsAndAnIncompletePeriodWhenTold()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        AddDay(#3/3/2015#, 8)
        ' Submits the first two days, so the later attempts are checked against that period.
        Dim lo_Form As frmSubmitTimesheet = Submit(#3/2/2015#, #3/3/2015#)
        ' overlap with the submitted period
        lo_Form.dtpFromDate.Value = #3/3/2015#
        lo_Form.dtpToDate.Value = #3/4/2015#
        lo_Form.btnSave.PerformClick()
        Pump()
        ' The new period starts on the last submitted day, so it overlaps.
        Assert.Contains("Cannot submit timesheet", AllMessages())
        ' a gap after the last submitted day
        lo_Form.dtpFromDate.Value = #3/5/2015#
        lo_Form.dtpToDate.Value = #3/6/2015#
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Starting two days after the last submitted day leaves one day uncovered.
        Assert.Contains("Last Timesheet is submitted upto", AllMessages())
        ' the next days, none entered: the user answers No to the incomplete-timesheet question
        Answer = DialogResult.No
        lo_Form.dtpFromDate.Value = #3/4/2015#
        lo_Form.dtpToDate.Value = #3/5/2015#
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Neither day has an entry, so 2 days are counted incomplete.
        Assert.Contains("Incomplete timesheet for 2 Day(s)", AllMessages())
        ' Each refused or declined attempt left the first submission as the only row.
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM SubmitTimesheet")))
    End Sub

    <Fact>
    Public Sub RejectedSubmissionIsResubmittedAndASubmittedOneIsNotDeleted()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        Dim lo_Form As frmSubmitTimesheet = Submit(#3/2/2015#, #3/2/2015#)
        ' Updates every row; only the one submission exists.
        clsDataStore.Access.UpdateStatement("UPDATE SubmitTimesheet SET stmStatus_syscID = ?, stmStatusReason = 'Too few hours', stmExpense = 1", New Object() {CLng(eSysChild.Rejected)})
        lo_Form.btnShowAll.PerformClick()
        Pump()
        lo_Form.grdSubTms.CurrentCell = lo_Form.grdSubTms.Rows(0).Cells(2)
        ' The column index matches the cell set as current, so the handler reads the same cell.
        Raise(lo_Form.grdSubTms, "OnCellClick", New DataGridViewCellEventArgs(2, 0))
        Assert.Equal("Too few hours", lo_Form.txtRjReason.Text)
        ' The delete is expected to be refused with this message, leaving the row in place.
        lo_Form.btnDelete.PerformClick()
        Pump()
        Assert.Contains("Submitted Timesheet Cannot be deleted", AllMessages())
        ' Saving again turns the chosen rejected row back to Submitted. Its rejection reason moves
        ' to stmLastRejectReason, and stmStatusReason is emptied.
        lo_Form.btnSave.PerformClick()
        Pump()
        Dim ldt_Sub As DataTable = clsDataStore.Access.FillStatement("SELECT stmStatus_syscID, stmLastRejectReason, stmStatusReason FROM SubmitTimesheet")
        Assert.Equal(1, ldt_Sub.Rows.Count)
        Assert.Equal(CLng(eSysChild.Submitted), CLng(ldt_Sub.Rows(0)("stmStatus_syscID")))
        Assert.Equal("Too few hours", CStr(ldt_Sub.Rows(0)("stmLastRejectReason")))
        Assert.Equal("", CStr(ldt_Sub.Rows(0)("stmStatusReason")))
    End Sub

    <Fact>
    Public Sub MonthViewMovesBetweenMonths()
        OpenMain()
        Dim lo_Form As frmMonthView = CType(ClickMenu("tsmiMonthView"), frmMonthView)
        ' Prev moves the view back one month. Both the label and the active day, the first of that
        ' month, are checked.
        lo_Form.btnPrev.PerformClick()
        Assert.Equal("Nov 2015", lo_Form.lblMonth.Text)
        Assert.Equal(#11/1/2015#, lo_Form.UmvsMonthview.CalendarInfo.ActiveDay.Date)
    End Sub

    <Fact>
    Public Sub ForgotTimesheetRequestNeedsAPastDateAReasonAndNoEarlierRequest()
        OpenMain()
        Dim lo_Form As frmForgotTimesheetRequest = CType(ClickMenu("tsmiForgotTimesheet"), frmForgotTimesheetRequest)
        lo_Form.dtpTimesheetDate.Value = Today.AddDays(2)
        ' One Save click with a future date and an empty reason is expected to set both errors on
        ' the error provider.
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Timesheet date cannot be a future date", lo_Form.epForgotTimesheet.GetError(lo_Form.dtpTimesheetDate))
        Assert.Equal("Please enter the reason", lo_Form.epForgotTimesheet.GetError(lo_Form.txtReason))
        lo_Form.dtpTimesheetDate.Value = Today.AddDays(-1)
        lo_Form.txtReason.Text = "Sick"
        ' A valid request is saved. The next save, for the same date, is then refused.
        lo_Form.btnSave.PerformClick()
        lo_Form.dtpTimesheetDate.Value = Today.AddDays(-1)
        lo_Form.txtReason.Text = "Again"
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Request is already made for this date", lo_Form.epForgotTimesheet.GetError(lo_Form.dtpTimesheetDate))
        ' The refused second request added no row.
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM ForgotTimesheetRequest")))
        ' an approved request stays as it is
        clsDataStore.Access.UpdateStatement("UPDATE ForgotTimesheetRequest SET ftrStatus_syscID = ?", New Object() {CLng(eSysChild.Approved)})
        ' The screen is closed and reopened, so its list reloads with the approved status.
        lo_Form.Close()
        lo_Form = CType(ClickMenu("tsmiForgotTimesheet"), frmForgotTimesheetRequest)
        lo_Form.grdForgotTimesheet.CurrentCell = lo_Form.grdForgotTimesheet.Rows(0).Cells("Reason")
        ' Clicking the row loads the stored request into the form, so Save edits it rather than
        ' adding one.
        Raise(lo_Form.grdForgotTimesheet, "OnCellClick", New DataGridViewCellEventArgs(lo_Form.grdForgotTimesheet.CurrentCell.ColumnIndex, 0))
        lo_Form.txtReason.Text = "Changed"
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Request is already Approved, hence cannot be modified", AllMessages())
        ' The approved request keeps its original reason.
        Assert.Equal("Sick", CStr(clsDataStore.Access.GetSingleValue("SELECT ftrReason FROM ForgotTimesheetRequest")))
    End Sub

    <Fact>
    Public Sub SubmitLinksAnApprovedOneDayLeave()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        ' An approved leave covers the second day, which has no timesheet entry.
        clsDataStore.Access.InsertStatement("INSERT INTO RequestLeave (empID, rlFromDate, rlToDate, rlStatus_syscID) VALUES (1, ?, ?, ?)",
                                            New Object() {#3/3/2015#, #3/3/2015#, CLng(eSysChild.Approved)})
        Submit(#3/2/2015#, #3/3/2015#)
        ' Submitting creates a Timesheet row for the leave day carrying rlID 1, the only leave
        ' row.
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT rlID FROM Timesheet WHERE tmDate = ?", New Object() {#3/3/2015#})))
        Assert.Contains("Record Saved!", AllMessages())
    End Sub

    <Fact>
    Public Sub SubmitWithExpenseTakesOnlyTheEmployeesOwnExpenses()
        OpenMain()
        Dim ll_Rep As Long = AddReportee()
        AddDay(#3/2/2015#, 8)
        ' One expense for the logged-in employee and one for the reportee, on the same day.
        For Each ll_Emp As Long In New Long() {1, ll_Rep}
            clsDataStore.Access.InsertStatement("INSERT INTO Expense (expDate, expTotalAmount, empID) VALUES (?, 10, ?)", New Object() {#3/2/2015#, ll_Emp})
        Next
        Dim lo_Form As frmSubmitTimesheet = CType(ClickMenu("tsmiSubmitTimesheet"), frmSubmitTimesheet)
        lo_Form.dtpFromDate.Value = #3/2/2015#
        lo_Form.dtpToDate.Value = #3/2/2015#
        lo_Form.chkSubExpense.Checked = True
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Ordered by empID, so row 0 is the logged-in employee's expense and row 1 the reportee's.
        Dim ldt_Exp As DataTable = clsDataStore.Access.FillStatement("SELECT empID, seID, expStatus_syscID FROM Expense ORDER BY empID")
        Assert.Equal(CLng(eSysChild.Submitted), CLng(ldt_Exp.Rows(0)("expStatus_syscID")))
        Assert.Equal(CLng(clsDataStore.Access.GetSingleValue("SELECT seID FROM SubmitExpense WHERE empID = 1")), CLng(ldt_Exp.Rows(0)("seID")))
        ' The reportee's expense is left untouched: no claim id and no status.
        Assert.True(IsDBNull(ldt_Exp.Rows(1)("seID")), AllMessages())
        Assert.True(IsDBNull(ldt_Exp.Rows(1)("expStatus_syscID")))
    End Sub

    <Fact>
    Public Sub SubmitMarksOnlyTheEmployeesOwnHolidays()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        clsDataStore.Access.InsertStatement("INSERT INTO Holiday (hlName, hlIsActive) VALUES ('Office A', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Holiday (hlName, hlIsActive) VALUES ('Office B', 1)")
        ' The employee follows holiday list 1 only. The first holiday date below belongs to list
        ' 2, the second to list 1.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET hlID = 1 WHERE empID = 1")
        clsDataStore.Access.InsertStatement("INSERT INTO HolidayList (hlID, hllDate, hllName) VALUES (2, ?, 'B day')", New Object() {#3/3/2015#})
        clsDataStore.Access.InsertStatement("INSERT INTO HolidayList (hlID, hllDate, hllName) VALUES (1, ?, 'A day')", New Object() {#3/4/2015#})
        Submit(#3/2/2015#, #3/4/2015#)
        Dim ldt_Days As DataTable = clsDataStore.Access.FillStatement("SELECT hllID FROM Timesheet ORDER BY tmDate")
        ' Three rows: the entered day plus one row the submission makes for each other day of the
        ' range.
        Assert.Equal(3, ldt_Days.Rows.Count)
        ' The day on list 2 is not marked, as the employee does not follow that list.
        Assert.True(IsDBNull(ldt_Days.Rows(1)("hllID")), AllMessages())
        ' List 1's day is the second HolidayList row inserted, which the fresh table numbers 2.
        Assert.Equal(2L, CLng(ldt_Days.Rows(2)("hllID")))
    End Sub

    <Fact>
    Public Sub ResubmittingARejectedSubmissionWithExpenseResubmitsItsExpenseClaim()
        OpenMain()
        AddDay(#3/2/2015#, 8)
        clsDataStore.Access.InsertStatement("INSERT INTO Expense (expDate, expTotalAmount, empID) VALUES (?, 10, 1)", New Object() {#3/2/2015#})
        Dim lo_Form As frmSubmitTimesheet = CType(ClickMenu("tsmiSubmitTimesheet"), frmSubmitTimesheet)
        lo_Form.dtpFromDate.Value = #3/2/2015#
        lo_Form.dtpToDate.Value = #3/2/2015#
        lo_Form.chkSubExpense.Checked = True
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Closing and reopening makes the screen reload its list from the database after the
        ' status changes below.
        lo_Form.Close()
        Pump()
        Dim ll_SEID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT seID FROM SubmitExpense"))
        ' Both the timesheet submission and its expense claim are rejected, as an approver would
        ' leave them.
        clsDataStore.Access.UpdateStatement("UPDATE SubmitTimesheet SET stmStatus_syscID = ?, stmStatusReason = 'No receipt'", New Object() {CLng(eSysChild.Rejected)})
        clsDataStore.Access.UpdateStatement("UPDATE SubmitExpense SET seStatus_syscID = ?", New Object() {CLng(eSysChild.Rejected)})
        ' the screen opened afresh: the rejected submission is picked from the list and saved again
        lo_Form = CType(ClickMenu("tsmiSubmitTimesheet"), frmSubmitTimesheet)
        lo_Form.grdSubTms.CurrentCell = lo_Form.grdSubTms.Rows(0).Cells(2)
        Raise(lo_Form.grdSubTms, "OnCellClick", New DataGridViewCellEventArgs(2, 0))
        lo_Form.btnSave.PerformClick()
        Pump()
        ' The same claim row is resubmitted rather than replaced, and its rejection reason moves
        ' to seLastRejectReason.
        Assert.Equal(CLng(eSysChild.Submitted), CLng(clsDataStore.Access.GetSingleValue("SELECT seStatus_syscID FROM SubmitExpense WHERE seID = ?", New Object() {ll_SEID})))
        Assert.Equal("No receipt", CStr(clsDataStore.Access.GetSingleValue("SELECT seLastRejectReason FROM SubmitExpense WHERE seID = ?", New Object() {ll_SEID})))
        ' The expense keeps its link to the original claim.
        Assert.Equal(ll_SEID, CLng(clsDataStore.Access.GetSingleValue("SELECT seID FROM Expense")))
    End Sub
End Class
