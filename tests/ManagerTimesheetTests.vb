Imports System.Reflection

''' <summary>Manager, organization and adhoc timesheets: the trees and day views, month views, approvals.</summary>
Public Class ManagerTimesheetTests
    ''' <summary>A new employee reporting to the logged-in manager (galbetia); returns the empID.</summary>
    Private Shared Function AddEmployee(ByVal name As String, Optional ByVal manager As Long = 1) As Long
        ' Each employee gets the given name as both name and login, profile 1, a join date a year
        ' back, 8 base hours and the active flag. The 8 base hours are what the overtime tests
        ' below measure against. Passing 0 as manager puts the employee under nobody, which keeps
        ' them out of the logged-in manager's lists.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empLoginID, empPassword, profID, empReportingMngr_empID, empJoinDate, empbasehrs, empIsActive) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                                            New Object() {name, name, "pw", 1, manager, Date.Today.AddYears(-1), 8, True})
        ' MAX(empID) is the row just inserted only because the tests insert rows one at a time
        ' into a fresh database; the same holds for tmID, tsID, stmID and ftrID below.
        Return CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(empID) FROM Employee"))
    End Function

    ''' <summary>A day's timesheet with one entry on the test project, as frmTimeSheet saves it; returns the tmID.</summary>
    Private Shared Function AddTimesheet(ByVal emp As Long, ByVal day As Date, ByVal hours As Double, Optional ByVal stm As Long = 0) As Long
        ' A timesheet outside a week (stm = 0) gets status 0. One inside a submitted week gets the
        ' Submitted status and carries the stmID, which is how the approval screen finds the days
        ' it changes along with the week. The holiday, leave, leave type, request and expense
        ' links all start at 0.
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, tmNoOfHours, tmOTHours, empID, tmStatus_syscID, hllID, lvID, lvType_syscID, rlID, stmID, expID) VALUES (?, ?, 0, ?, ?, 0, 0, 0, 0, ?, 0)",
                                            New Object() {day, hours, emp, If(stm = 0, 0, CLng(modLogin.eSysChild.Submitted)), stm})
        Dim ll_TmID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(tmID) FROM Timesheet"))
        ' Each call adds another active task that counts toward work hours, and the detail row
        ' takes the newest tsID.
        clsDataStore.Access.InsertStatement("INSERT INTO Task (tsName, tsISActive, tsIncludeInWrkHrs) VALUES ('Coding', 1, 1)")
        ' The detail runs from 9:00 for the given hours on project 1, so 7.5 hours gives 9:00 to
        ' 16:30. Its hours equal the day's total, so the day view shows one entry whose total
        ' matches.
        clsDataStore.Access.InsertStatement("INSERT INTO TimeSheetDetail (tmID, PMID, WMID, tsID, stsID, TmdFromTime, TmdToTime, tmdNoOfHours, tmdtNotes) VALUES (?, 1, 0, ?, 0, ?, ?, ?, ?)",
                                            New Object() {ll_TmID, clsDataStore.Access.GetSingleValue("SELECT MAX(tsID) FROM Task"), day.AddHours(9), day.AddHours(9 + hours), hours, "work"})
        Return ll_TmID
    End Function

    ''' <summary>A submitted week holding the day's timesheet, as frmSubmitTimesheet saves it; returns the stmID.</summary>
    Private Shared Function Submit(ByVal emp As Long, ByVal day As Date, ByVal hours As Double) As Long
        ' The week spans the given day and the two days after it. This is why the approval grid
        ' shows 3 total days and the reject dialog lists 3 dates for one logged day.
        clsDataStore.Access.InsertStatement("INSERT INTO SubmitTimesheet (stmDate, stmFromDate, stmToDate, stmNotes, stmExpense, empID, stmStatus_syscID, stmStatusDate) VALUES (?, ?, ?, '', 0, ?, ?, ?)",
                                            New Object() {Date.Today, day, day.AddDays(2), emp, CLng(modLogin.eSysChild.Submitted), Date.Today})
        Dim ll_StmID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(stmID) FROM SubmitTimesheet"))
        ' The day's timesheet is linked to the week through the stmID, so it also gets the
        ' Submitted status.
        AddTimesheet(emp, day, hours, ll_StmID)
        Return ll_StmID
    End Function

    ''' <summary>The main window with a fresh database; the screens earlier tests left open are closed first (each screen is opened once).</summary>
    Private Shared Sub Start()
        ' ToList copies the children first, because closing a form removes it from
        ' Application.OpenForms while the loop walks it. Only MDI children are closed, so the main
        ' window stays, and the next ClickMenu opens a new screen over the fresh data.
        For Each lo_Child As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.IsMdiChild).ToList()
            lo_Child.Close()
        Next
        OpenMain()
        ' Clearing after OpenMain drops what earlier tests and the start-up reported, so
        ' AllMessages holds only the current test's messages.
        Messages.Clear()
    End Sub

    ''' <summary>A left mouse click in the middle of a grid cell, as the user gives it.</summary>
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        ' Activating the form and focusing the grid puts the grid in the state a user's click
        ' would find it in.
        grid.FindForm().Activate()
        grid.Focus()
        ' Scrolling the column into view first matters because GetCellDisplayRectangle returns an
        ' empty rectangle for a cell that is off screen. The click would then land at the grid's
        ' corner.
        grid.FirstDisplayedScrollingColumnIndex = grid.Columns(column).Index
        Dim r As Drawing.Rectangle = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        ' Integer division aims at the cell's centre; for example, a cell at X 100 and width 75 is
        ' clicked at X 137.
        Dim lo_Args As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each ls_Event As String In New String() {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            ' The protected handlers are invoked through reflection in the order a real click
            ' raises them, so the grid and any handlers the form wired to these events react as
            ' they would to a mouse.
            GetType(DataGridView).GetMethod(ls_Event, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {lo_Args})
        Next
    End Sub

    ''' <summary>Ticks a check box cell of the grid and clicks it, as the user does.</summary>
    Private Shared Sub Tick(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        ClickCell(grid, column, row)
        Pump()
    End Sub

    <Fact>
    Public Sub ManagerApprovesASubmittedTimesheet()
        Start()
        Dim ll_Stm As Long = Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 7.5)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        ' Only ravi's week is listed. Its 7.5 hours come from the single timesheet, Total Days is
        ' the week's span of 3, and Present counts the 1 logged day.
        Assert.Equal(1, lo_Form.grdApp.Rows.Count)
        Assert.Equal("ravi", lo_Form.grdApp.Rows(0).Cells("empName").Value)
        Assert.Equal(7.5, CDbl(lo_Form.grdApp.Rows(0).Cells("Total Hrs").Value))
        Assert.Equal(3.0, CDbl(lo_Form.grdApp.Rows(0).Cells("Total Days").Value))
        Assert.Equal(1.0, CDbl(lo_Form.grdApp.Rows(0).Cells("Present").Value))
        Tick(lo_Form.grdApp, "Approve", 0)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        ' After approval, both the week and its timesheet hold status 6, and the approved row
        ' leaves the grid.
        Assert.Equal(6L, CLng(clsDataStore.Access.GetSingleValue("SELECT stmStatus_syscID FROM SubmitTimesheet WHERE stmID = ?", New Object() {ll_Stm})))
        Assert.Equal(6L, CLng(clsDataStore.Access.GetSingleValue("SELECT tmStatus_syscID FROM Timesheet WHERE stmID = ?", New Object() {ll_Stm})))
        Assert.Equal(0, lo_Form.grdApp.Rows.Count)
    End Sub

    <Fact>
    Public Sub ManagerRejectsWithAReasonTheDatesTicked()
        Start()
        Dim ll_Stm As Long = Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 6)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        ' OnForm is set before the tick, because ticking Reject opens the reason dialog and this
        ' handler fills it in when the dialog appears.
        OnForm = Sub(f)
                     Dim lo_Reason As frmRejectReason = CType(f, frmRejectReason)
                     ' Three dates are offered because the week covers the day and the two days
                     ' after it.
                     Assert.Equal(3, lo_Reason.clbRejectedDates.Items.Count)
                     lo_Reason.txtRejectReason.Text = "missing hours"
                     lo_Reason.btnSave.PerformClick()
                 End Sub
        Tick(lo_Form.grdApp, "Reject", 0)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        Dim dt As DataTable = clsDataStore.Access.FillStatement("SELECT stmStatus_syscID, stmStatusReason FROM SubmitTimesheet WHERE stmID = ?", Nothing, New Object() {ll_Stm})
        ' A rejection stores status 5 and the typed reason on the week, and status 5 on its
        ' timesheet.
        Assert.Equal(5L, CLng(dt.Rows(0)(0)))
        Assert.Equal("missing hours", dt.Rows(0)(1))
        Assert.Equal(5L, CLng(clsDataStore.Access.GetSingleValue("SELECT tmStatus_syscID FROM Timesheet WHERE stmID = ?", New Object() {ll_Stm})))
    End Sub

    <Fact>
    Public Sub RejectWithoutReasonIsNotSavedAndOtherManagersTeamIsNotListed()
        Start()
        ' boss has no manager and mira reports to boss, so only ravi's week belongs to the
        ' logged-in manager and the grid has one row.
        Dim ll_Other As Long = AddEmployee("boss", 0)
        Submit(AddEmployee("mira", ll_Other), Date.Today.AddDays(-3), 5)
        Dim ll_Stm As Long = Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 6)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        Assert.Equal(1, lo_Form.grdApp.Rows.Count)
        ' Closing the reason dialog without saving leaves the rejection with no reason.
        OnForm = Sub(f) CType(f, frmRejectReason).btnClose.PerformClick()
        Tick(lo_Form.grdApp, "Reject", 0)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.DoesNotContain("Record Saved!", AllMessages())
        ' Instead of saving, the form marks the grid through its error provider, and the week
        ' stays at status 4.
        Assert.Equal("Please give the reject reason to the timesheet", lo_Form.epAppTimesheet.GetError(lo_Form.grdApp))
        Assert.Equal(4L, CLng(clsDataStore.Access.GetSingleValue("SELECT stmStatus_syscID FROM SubmitTimesheet WHERE stmID = ?", New Object() {ll_Stm})))
    End Sub

    ''' <summary>A forgot-timesheet request as frmForgotTimesheetRequest saves it; returns the ftrID.</summary>
    Private Shared Function RequestForgot(ByVal emp As Long, ByVal day As Date) As Long
        ' Each request asks for the given past date, goes to manager 1 with the reason 'was ill',
        ' and starts with the Submitted status.
        clsDataStore.Access.InsertStatement("INSERT INTO ForgotTimesheetRequest (empID, ftrDate, ftrTimesheetDate, ftrModifiedDate, ftrReportingMngr_empID, ftrReason, ftrStatus_syscID) VALUES (?, ?, ?, ?, 1, 'was ill', ?)",
                                            New Object() {emp, Date.Today, day, Date.Today, CLng(modLogin.eSysChild.Submitted)})
        Return CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(ftrID) FROM ForgotTimesheetRequest"))
    End Function

    <Fact>
    Public Sub ManagerApprovesOneForgotTimesheetRequestAndRejectsAnother()
        Start()
        Dim ll_Emp As Long = AddEmployee("ravi")
        RequestForgot(ll_Emp, Date.Today.AddDays(-20))
        RequestForgot(ll_Emp, Date.Today.AddDays(-21))
        Dim lo_Form As frmApproveForgotTimesheet = CType(ClickMenu("tsmiRMTmsAppFrgtTms"), frmApproveForgotTimesheet)
        Assert.Equal(2, lo_Form.grdAppFrgtTms.Rows.Count)
        ' The handler casts whatever is shown to the reject dialog, so it answers the Reject tick
        ' on row 1. The asserts read the requests by ftrID, so grid row 0 is expected to be the
        ' first request.
        OnForm = Sub(f)
                     CType(f, frmRejectForgotTimesheet).txtRejectReason.Text = "too late"
                     CType(f, frmRejectForgotTimesheet).btnSave.PerformClick()
                 End Sub
        Tick(lo_Form.grdAppFrgtTms, "Approve", 0)
        Tick(lo_Form.grdAppFrgtTms, "Reject", 1)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        Dim dt As DataTable = clsDataStore.Access.FillStatement("SELECT ftrID, ftrStatus_syscID, ftrStatusReason FROM ForgotTimesheetRequest ORDER BY ftrID")
        ' The first request ends at status 6 and the second at status 5 with the typed reason, and
        ' both leave the grid.
        Assert.Equal(6L, CLng(dt.Rows(0)(1)))
        Assert.Equal(5L, CLng(dt.Rows(1)(1)))
        Assert.Equal("too late", dt.Rows(1)(2))
        Assert.Equal(0, lo_Form.grdAppFrgtTms.Rows.Count)
    End Sub
    ''' <summary>The tree node of that text, searched through all levels.</summary>
    Private Shared Function FindNode(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
        ' The search is depth-first and checks each node before its children, so with duplicate
        ' texts the first in tree order wins. Nothing is returned only when no node at any level
        ' matches.
        For Each lo_Node As TreeNode In nodes
            If lo_Node.Text = text Then Return lo_Node
            Dim lo_Found As TreeNode = FindNode(lo_Node.Nodes, text)
            If lo_Found IsNot Nothing Then Return lo_Found
        Next
        Return Nothing
    End Function

    ''' <summary>Selects the employee in the screen's tree and returns the day view's entries and the total label.</summary>
    Private Shared Function SelectEmployee(ByVal tree As TreeView, ByVal name As String, ByVal day As Infragistics.Win.UltraWinSchedule.UltraDayView, ByVal total As Label) As String
        Dim lo_Node As TreeNode = FindNode(tree.Nodes, name)
        Assert.True(lo_Node IsNot Nothing, name & " is not in the tree")
        ' Setting SelectedNode runs the tree's selection handling, which loads that employee's
        ' day.
        tree.SelectedNode = lo_Node
        Pump()
        ' The result joins the appointment count and the total label, for example '1 Total hrs
        ' 7.5'.
        Return day.CalendarInfo.Appointments.Count & " " & total.Text
    End Function

    <Fact>
    Public Sub ReportingManagerSeesOwnTeamsDayAndTotal()
        Start()
        ' The entry is dated gdt_SQLDate, the day the day view shows when the screen opens.
        AddTimesheet(AddEmployee("ravi"), gdt_SQLDate.Date, 7.5)
        AddEmployee("mira", AddEmployee("boss", 0))
        Dim lo_Form As frmRMTimesheetDetails = CType(ClickMenu("tsmiRMTmsDetails"), frmRMTimesheetDetails)
        ' mira reports to boss, not to the logged-in manager, so she is absent from the
        ' reporting-manager tree.
        Assert.Null(FindNode(lo_Form.tvRMTimesheet.Nodes, "mira"))
        Assert.Equal("1 Total hrs   7.5", SelectEmployee(lo_Form.tvRMTimesheet, "ravi", lo_Form.udvDay, lo_Form.lblTotal))
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub ProjectManagerSeesTheProjectsEmployeesDay()
        Start()
        Dim ll_Emp As Long = AddEmployee("ravi", 0)
        ' Linking ravi to project 1 is what puts him in the project manager's tree, since he
        ' reports to nobody. mira has no project link and stays out.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empId, pmId) VALUES (?, 1)", New Object() {ll_Emp})
        AddTimesheet(ll_Emp, gdt_SQLDate.Date, 6)
        AddEmployee("mira", 0)
        Dim lo_Form As frmPMTimesheetDetails = CType(ClickMenu("tsmiPMTmsDetails"), frmPMTimesheetDetails)
        Assert.Null(FindNode(lo_Form.tvPMTimesheet.Nodes, "mira"))
        Assert.Equal("1 Total hrs   6", SelectEmployee(lo_Form.tvPMTimesheet, "ravi", lo_Form.udvDay, lo_Form.lblTotal))
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub OrganizationSeesEveryEmployeesDay()
        Start()
        ' mira reports to boss rather than the logged-in manager, yet the organization tree lists
        ' her.
        AddTimesheet(AddEmployee("mira", AddEmployee("boss", 0)), gdt_SQLDate.Date, 4)
        Dim lo_Form As frmOrganizationTimesheet = CType(ClickMenu("tsmiOrgTimesheetDetails"), frmOrganizationTimesheet)
        Assert.Equal("1 Total hrs   4", SelectEmployee(lo_Form.tvOrgTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal))
        Assert.Equal("", AllMessages())
    End Sub
    ''' <summary>Selects the employee in a month view's tree; returns the month's entries, "date subject" each.</summary>
    Private Shared Function MonthOf(ByVal tree As TreeView, ByVal name As String, ByVal month As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle) As String
        Dim lo_Node As TreeNode = FindNode(tree.Nodes, name)
        Assert.True(lo_Node IsNot Nothing, name & " is not in the tree")
        tree.SelectedNode = lo_Node
        Pump()
        ' Each appointment yields its day of month and its trimmed subject. An entry on the 2nd
        ' with the subject '7.5 Hrs' gives '02 7.5 Hrs', and entries are joined in the order the
        ' calendar holds them.
        Return String.Join(", ", month.CalendarInfo.Appointments.Cast(Of Infragistics.Win.UltraWinSchedule.Appointment).Select(Function(a) a.StartDateTime.ToString("dd") & " " & a.Subject.Trim()))
    End Function

    <Fact>
    Public Sub ReportingManagerMonthViewShowsHoursPerDay()
        Start()
        Dim ll_Emp As Long = AddEmployee("ravi")
        AddTimesheet(ll_Emp, New Date(2026, 3, 2), 7.5)
        AddTimesheet(ll_Emp, New Date(2026, 3, 3), 3)
        Dim lo_Form As frmRMMonthview = CType(ClickMenu("tsmiRMTmsMonthview"), frmRMMonthview)
        ' Two days in one month give two entries, one per day, each carrying that day's hours.
        Assert.Equal("02 7.5 Hrs, 03 3 Hrs", MonthOf(lo_Form.tvRMMonthview, "ravi", lo_Form.UmvsMonthview))
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub ProjectManagerMonthViewShowsHoursPerDay()
        Start()
        Dim ll_Emp As Long = AddEmployee("ravi", 0)
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empId, pmId) VALUES (?, 1)", New Object() {ll_Emp})
        AddTimesheet(ll_Emp, New Date(2026, 3, 2), 5)
        Dim lo_Form As frmPMMonthview = CType(ClickMenu("tsmiPMMonthview"), frmPMMonthview)
        Assert.Equal("02 5 Hrs", MonthOf(lo_Form.tvPMMonthview, "ravi", lo_Form.UmvsMonthview))
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub OrganizationMonthViewShowsHoursPerDay()
        Start()
        AddTimesheet(AddEmployee("mira", 0), New Date(2026, 3, 2), 2.25)
        Dim lo_Form As frmOrganizationMonthview = CType(ClickMenu("tsmiOrgTimesheetMonthview"), frmOrganizationMonthview)
        ' 2.25 hours comes out as '2.25 Hrs', so the subject keeps fractional hours unrounded.
        Assert.Equal("02 2.25 Hrs", MonthOf(lo_Form.tvOrgMonthview, "mira", lo_Form.UmvsMonthview))
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub AdhocGroupTimesheetAndMonthViewShowItsEmployee()
        Start()
        Dim ll_Emp As Long = AddEmployee("mira", 0)
        ' The AdhocEmployee row puts mira in the logged-in manager's adhoc group, which is what
        ' both adhoc screens list, since she reports to nobody.
        clsDataStore.Access.InsertStatement("INSERT INTO AdhocEmployee (ateReportingMngr_EmpID, empID) VALUES (?, ?)", New Object() {gl_EmpID, ll_Emp})
        AddTimesheet(ll_Emp, gdt_SQLDate.Date, 3.5)
        Dim lo_Day As frmAdhocTimesheet = CType(ClickMenu("tsmiAGTimesheet"), frmAdhocTimesheet)
        Assert.Equal("1 Total hrs   3.5", SelectEmployee(lo_Day.tvAdhocTimesheet, "mira", lo_Day.udvDay, lo_Day.lblTotal))
        Dim lo_Month As frmAdhocMonthView = CType(ClickMenu("tsmiAGMonthview"), frmAdhocMonthView)
        ' The expected day is gdt_SQLDate's day of month, where the timesheet was dated.
        Assert.Equal(gdt_SQLDate.ToString("dd") & " 3.5 Hrs", MonthOf(lo_Month.tvAdhocMonthView, "mira", lo_Month.UmvsMonthview))
        Assert.Equal("", AllMessages())
    End Sub
    <Fact>
    Public Sub ApproverSeesDateProjectAndTaskSummariesOfASubmission()
        Start()
        Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 7.5)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        ' Clicking a cell in row 0 makes ravi's submission the current row, whose summaries the
        ' menu items below open.
        ClickCell(lo_Form.grdApp, "empName", 0)
        Dim lo_Shown As New List(Of String)
        OnForm = Sub(f)
                     Dim lo_Summary As frmSummary = CType(f, frmSummary)
                     ' Each summary is recorded as its title and its count of real rows; the
                     ' grid's placeholder new row is left out.
                     lo_Shown.Add(lo_Summary.Text & ":" & lo_Summary.grdReports.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                     ' Closing each summary before the next menu item keeps one dialog open at a
                     ' time.
                     lo_Summary.btnClose.PerformClick()
                 End Sub
        For Each lo_Item As ToolStripMenuItem In New ToolStripMenuItem() {lo_Form.tsmiSDW, lo_Form.tsmiSPW, lo_Form.tsmiSTW}
            lo_Item.PerformClick()
            Pump()
        Next
        ' One day, one project and one task give exactly one row in each of the three summaries.
        Assert.Equal("Date Wise Summary:1, Project Wise Summary:1, Task Wise Summary:1", String.Join(", ", lo_Shown))
        Assert.Equal("", AllMessages())
    End Sub
    ''' <summary>Ticks the item of that text in a check list the way its ItemCheck handler reads it (selected, then checked).</summary>
    Private Shared Sub CheckItem(ByVal list As CheckedListBox, ByVal text As String)
        ' First throws if no item has that text. Selecting before checking matters because the
        ' screen's ItemCheck handler reads the selected item; checking alone would leave it
        ' reading another item or none.
        Dim li_Index As Integer = Enumerable.Range(0, list.Items.Count).First(Function(n) list.GetItemText(list.Items(n)) = text)
        list.SelectedIndex = li_Index
        list.SetItemChecked(li_Index, True)
    End Sub

    <Fact>
    Public Sub AdhocGroupEmployeesAndProjectsAreAddedAndRemoved()
        Start()
        AddEmployee("ravi", 0)
        Dim lo_Form As frmEmployee = CType(ClickMenu("tsmiMEmployee"), frmEmployee)
        ' The logged-in employee's row is found by the empID in column 0, so the grid's sort order
        ' does not matter.
        Dim li_Row As Integer = lo_Form.grdEmployee.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells(0).Value) = gl_EmpID).Index
        ClickCell(lo_Form.grdEmployee, lo_Form.grdEmployee.Columns(1).Name, li_Row)
        ' The dialogs' Save shows a message box, so it is clicked after the catcher's tick has returned.
        OnForm = Sub(f)
                     If TypeOf f Is frmAdhEmployee Then
                         CheckItem(CType(f, frmAdhEmployee).clbAdhEmployee, "ravi")
                         f.BeginInvoke(New Action(AddressOf CType(f, frmAdhEmployee).btnSave.PerformClick))
                     ElseIf TypeOf f Is frmAdhProject Then
                         CheckItem(CType(f, frmAdhProject).clbAdhProject, "Test project")
                         f.BeginInvoke(New Action(AddressOf CType(f, frmAdhProject).btnSave.PerformClick))
                     End If
                 End Sub
        lo_Form.utcEmployee.SelectedTab = lo_Form.utcEmployee.Tabs.First(Function(t) t.TabPage Is lo_Form.utpcAdhoc)
        Pump()
        ' Each Add opens its dialog, where the handler ticks one item, so each reports one item
        ' added.
        lo_Form.btnAdEmpAdd.PerformClick()
        lo_Form.btnAdProAdd.PerformClick()
        Assert.Equal("1 item(s) added" & vbCrLf & "1 item(s) added", AllMessages())
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        ' After saving, the logged-in manager has one adhoc employee and is in the adhoc group of
        ' project 1.
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM AdhocEmployee WHERE ateReportingMngr_EmpID = ?", New Object() {gl_EmpID})))
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM AdhocProjectEmployee WHERE empID = ? AND pmID = 1", New Object() {gl_EmpID})))

        ' The row is clicked and the adhoc tab reopened so the lists reload from the saved rows
        ' before the delete.
        ClickCell(lo_Form.grdEmployee, lo_Form.grdEmployee.Columns(1).Name, li_Row)
        lo_Form.utcEmployee.SelectedTab = lo_Form.utcEmployee.Tabs.First(Function(t) t.TabPage Is lo_Form.utpcAdhoc)
        Pump()
        ' Delete works on the current row. The first visible cell is used because some columns are
        ' hidden, and a hidden cell cannot be made current.
        lo_Form.grdAEmployee.CurrentCell = lo_Form.grdAEmployee.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        lo_Form.btnAdEmpDelete.PerformClick()
        lo_Form.btnSave.PerformClick()
        Pump()
        ' Deleting the employee removes its AdhocEmployee row, while the project link saved
        ' earlier stays.
        Assert.Equal(0L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM AdhocEmployee")))
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM AdhocProjectEmployee")))
    End Sub
    <Fact>
    Public Sub RejectingMarksOnlyTheTickedDatesRejected()
        Start()
        Dim ld_Day As Date = Date.Today.AddDays(-3)
        Dim ll_Emp As Long = AddEmployee("ravi")
        Dim ll_Stm As Long = Submit(ll_Emp, ld_Day, 6)
        ' A second day of the same week adds a second timesheet with the same stmID.
        AddTimesheet(ll_Emp, ld_Day.AddDays(1), 4, ll_Stm)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        OnForm = Sub(f)
                     Dim lo_Reason As frmRejectReason = CType(f, frmRejectReason)
                     ' The dates arrive ticked. Unticking item 1, the day after the first, leaves
                     ' only the first day to reject.
                     lo_Reason.clbRejectedDates.SetItemChecked(1, False)
                     lo_Reason.txtRejectReason.Text = "first day only"
                     lo_Reason.btnSave.PerformClick()
                 End Sub
        Tick(lo_Form.grdApp, "Reject", 0)
        lo_Form.btnSave.PerformClick()
        Pump()
        Dim dt As DataTable = clsDataStore.Access.FillStatement("SELECT tmStatus_syscID FROM Timesheet WHERE stmID = ? ORDER BY tmDate", Nothing, New Object() {ll_Stm})
        ' Ordered by date, the rejected first day reads 5, and the unticked second day keeps 4.
        Assert.Equal("5,4", String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
    End Sub

    <Fact>
    Public Sub ApproveAllTicksEveryRowUnlessOneIsRejected()
        Start()
        Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 6)
        Submit(AddEmployee("mira"), Date.Today.AddDays(-3), 5)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        lo_Form.chkAppAll.Checked = True
        ' Approve-all ticks Approve on every row.
        Assert.True(lo_Form.grdApp.Rows.Cast(Of DataGridViewRow).All(Function(r) CBool(r.Cells("Approve").Value)))
        lo_Form.chkAppAll.Checked = False
        OnForm = Sub(f)
                     CType(f, frmRejectReason).txtRejectReason.Text = "no"
                     CType(f, frmRejectReason).btnSave.PerformClick()
                 End Sub
        Tick(lo_Form.grdApp, "Reject", 0)
        lo_Form.chkAppAll.Checked = True
        ' With a rejection ticked on row 0, approve-all no longer ticks the other rows either, so
        ' row 1's Approve stays false.
        Assert.False(CBool(lo_Form.grdApp.Rows(1).Cells("Approve").Value))
    End Sub

    <Fact>
    Public Sub RejectingTwoSubmissionsMarksEachOnesOwnDays()
        Start()
        Dim ll_First As Long = Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 6)
        Dim ll_Second As Long = Submit(AddEmployee("mira"), Date.Today.AddDays(-7), 5)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        OnForm = Sub(f)
                     CType(f, frmRejectReason).txtRejectReason.Text = "redo"
                     CType(f, frmRejectReason).btnSave.PerformClick()
                 End Sub
        Tick(lo_Form.grdApp, "Reject", 0)
        ' Clicking row 1 first makes mira's submission current, so the second reason dialog and
        ' its dates belong to her week.
        ClickCell(lo_Form.grdApp, "empName", 1)
        Tick(lo_Form.grdApp, "Reject", 1)
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("Record Saved!", AllMessages())
        Dim dt As DataTable = clsDataStore.Access.FillStatement("SELECT tmStatus_syscID FROM Timesheet WHERE stmID IN (?, ?) ORDER BY stmID", Nothing, New Object() {ll_First, ll_Second})
        ' Each submission's single timesheet ends at status 5, so each rejection reached its own
        ' week's days.
        Assert.Equal("5,5", String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
    End Sub

    <Fact>
    Public Sub ReportingManagerOvertimeFollowsTheSelectedEmployeesLeave()
        Start()
        clsDataStore.Access.InsertStatement("INSERT INTO Leave (lvName, lvIsActive) VALUES ('Sick', 1)")
        Dim ll_Tm As Long = AddTimesheet(AddEmployee("ravi"), gdt_SQLDate.Date, 3)
        ' Pointing lvID at the new Leave row marks ravi's day as a leave day.
        clsDataStore.Access.UpdateStatement("UPDATE Timesheet SET lvID = (SELECT MAX(lvID) FROM Leave) WHERE tmID = ?", New Object() {ll_Tm})
        AddTimesheet(AddEmployee("mira"), gdt_SQLDate.Date, 3)
        Dim lo_Form As frmRMTimesheetDetails = CType(ClickMenu("tsmiRMTmsDetails"), frmRMTimesheetDetails)
        SelectEmployee(lo_Form.tvRMTimesheet, "ravi", lo_Form.udvDay, lo_Form.lblTotal)
        ' On a leave day all 3 logged hours count as overtime.
        Assert.Equal("OT hrs      3", lo_Form.llOtHrs.Text)
        SelectEmployee(lo_Form.tvRMTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal)
        ' mira has no leave, and her 3 hours are under her base of 8, so she has 0 overtime.
        ' Switching also shows the label is recomputed for each selection.
        Assert.Equal("OT hrs      0", lo_Form.llOtHrs.Text)
    End Sub

    <Fact>
    Public Sub OrganizationOvertimeIsTheSelectedEmployeesOwn()
        Start()
        Dim ll_Anna As Long = AddEmployee("anna", 0)
        AddTimesheet(ll_Anna, gdt_SQLDate.Date, 2)
        clsDataStore.Access.InsertStatement("INSERT INTO Leave (lvName, lvIsActive) VALUES ('Casual', 1)")
        clsDataStore.Access.UpdateStatement("UPDATE Timesheet SET lvID = (SELECT MAX(lvID) FROM Leave) WHERE empID = ?", New Object() {ll_Anna})
        AddTimesheet(AddEmployee("mira", 0), gdt_SQLDate.Date, 9)
        Dim lo_Form As frmOrganizationTimesheet = CType(ClickMenu("tsmiOrgTimesheetDetails"), frmOrganizationTimesheet)
        ' anna is selected first so that a figure carried over from her leave day would show up on
        ' mira.
        SelectEmployee(lo_Form.tvOrgTimesheet, "anna", lo_Form.udvDay, lo_Form.lblTotal)
        Assert.Equal("1 Total hrs   9", SelectEmployee(lo_Form.tvOrgTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal))
        ' mira's 9 hours against her base of 8 give her own overtime of 1.
        Assert.Equal("OT hrs      1", lo_Form.llOtHrs.Text)
    End Sub

    <Fact>
    Public Sub OrganizationMarksLeaveDaysCarriedOverFromLastMonthGreen()
        Start()
        Dim ll_Emp As Long = AddEmployee("mira", 0)
        Dim ld_First As Date = New Date(gdt_SQLDate.Year, gdt_SQLDate.Month, 1)
        ' The leave has status 6, the value the approval tests store, and runs from two days
        ' before this month to the 2nd, so it crosses the month start.
        clsDataStore.Access.InsertStatement("INSERT INTO RequestLeave (empID, rlFromDate, rlToDate, rlStatus_syscID) VALUES (?, ?, ?, ?)", New Object() {ll_Emp, ld_First.AddDays(-2), ld_First.AddDays(1), 6})
        Dim lo_Form As frmOrganizationTimesheet = CType(ClickMenu("tsmiOrgTimesheetDetails"), frmOrganizationTimesheet)
        SelectEmployee(lo_Form.tvOrgTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal)
        ' The 2nd, inside the current month, is drawn green even though the leave began last
        ' month.
        Assert.Equal(Drawing.Color.Green, lo_Form.UltraCalendarLook1.GetDayLook(ld_First.AddDays(1), True).Appearance.ForeColor)
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub AdhocGroupMarksSingleDayAndCarriedOverLeaveGreen()
        Start()
        Dim ll_Emp As Long = AddEmployee("mira", 0)
        clsDataStore.Access.InsertStatement("INSERT INTO AdhocEmployee (ateReportingMngr_EmpID, empID) VALUES (?, ?)", New Object() {gl_EmpID, ll_Emp})
        Dim ld_First As Date = New Date(gdt_SQLDate.Year, gdt_SQLDate.Month, 1)
        clsDataStore.Access.InsertStatement("INSERT INTO RequestLeave (empID, rlFromDate, rlToDate, rlStatus_syscID) VALUES (?, ?, ?, ?)", New Object() {ll_Emp, ld_First.AddDays(-2), ld_First.AddDays(1), 6})
        ' A one-day leave on the 10th, whose from and to dates are the same day.
        clsDataStore.Access.InsertStatement("INSERT INTO RequestLeave (empID, rlFromDate, rlToDate, rlStatus_syscID) VALUES (?, ?, ?, ?)", New Object() {ll_Emp, ld_First.AddDays(9), ld_First.AddDays(9), 6})
        Dim lo_Form As frmAdhocTimesheet = CType(ClickMenu("tsmiAGTimesheet"), frmAdhocTimesheet)
        SelectEmployee(lo_Form.tvAdhocTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal)
        Assert.Equal(Drawing.Color.Green, lo_Form.UltraCalendarLook1.GetDayLook(ld_First.AddDays(1), True).Appearance.ForeColor)
        Assert.Equal(Drawing.Color.Green, lo_Form.UltraCalendarLook1.GetDayLook(ld_First.AddDays(9), True).Appearance.ForeColor)
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub AdhocGroupHalfDayLeaveCountsHoursAboveHalfTheBaseAsOvertime()
        Start()
        Dim ll_Emp As Long = AddEmployee("mira", 0)
        clsDataStore.Access.InsertStatement("INSERT INTO AdhocEmployee (ateReportingMngr_EmpID, empID) VALUES (?, ?)", New Object() {gl_EmpID, ll_Emp})
        AddTimesheet(ll_Emp, gdt_SQLDate.Date, 6)
        clsDataStore.Access.InsertStatement("INSERT INTO Leave (lvName, lvIsActive) VALUES ('Casual', 1)")
        ' Leave type 7 is set with the leave. With 6 hours logged and a base of 8, half the base
        ' is 4, so 2 hours count as overtime.
        clsDataStore.Access.UpdateStatement("UPDATE Timesheet SET lvID = (SELECT MAX(lvID) FROM Leave), lvType_syscID = 7 WHERE empID = ?", New Object() {ll_Emp})
        Dim lo_Form As frmAdhocTimesheet = CType(ClickMenu("tsmiAGTimesheet"), frmAdhocTimesheet)
        Assert.Equal("1 Total hrs   6", SelectEmployee(lo_Form.tvAdhocTimesheet, "mira", lo_Form.udvDay, lo_Form.lblTotal))
        Assert.Equal("OT hrs      2", lo_Form.llOtHrs.Text)
    End Sub

    <Fact>
    Public Sub DailyTimesheetBoldsALoggedDayOnlyInItsOwnYear()
        Start()
        Dim ll_Emp As Long = AddEmployee("ravi")
        ' The submission spans March 2014 to March 2015, so the daily screen opened from it covers
        ' thirteen months.
        clsDataStore.Access.InsertStatement("INSERT INTO SubmitTimesheet (stmDate, stmFromDate, stmToDate, stmNotes, stmExpense, empID, stmStatus_syscID, stmStatusDate) VALUES (?, ?, ?, '', 0, ?, ?, ?)",
                                            New Object() {#4/1/2015#, #3/1/2014#, #3/31/2015#, ll_Emp, CLng(modLogin.eSysChild.Submitted), #4/1/2015#})
        ' One timesheet on the 2nd of each month from March 2014 to March 2015, plus one on 10
        ' March 2014 only.
        For i As Integer = 0 To 12
            AddTimesheet(ll_Emp, #3/2/2014#.AddMonths(i), 8)
        Next
        AddTimesheet(ll_Emp, #3/10/2014#, 8)
        Dim lo_Approve As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        ClickCell(lo_Approve.grdApp, "empName", 0)
        lo_Approve.tsmiDlyTimesheet.PerformClick()
        Pump()
        ' objfrmDailyTimesheet holds the daily screen that the menu item opened.
        Dim lo_Daily As frmDailyTimesheet = objfrmDailyTimesheet
        ' Twelve months back and twelve forward return to March 2015, so each month's look is
        ' rebuilt along the way.
        For i As Integer = 1 To 12
            lo_Daily.btnPreMonth.PerformClick()
            Pump()
        Next
        For i As Integer = 1 To 12
            lo_Daily.btnNxtMnth.PerformClick()
            Pump()
        Next
        Assert.Equal("3 2015", lo_Daily.umvmMonth.CalendarInfo.ActiveDay.Date.ToString("M yyyy"))
        ' 2 March 2015 has its own entry and is bold. 10 March 2015 is not bold even though 10
        ' March 2014 has one, so bolding must match the year as well as the day and month.
        Assert.Equal(Infragistics.Win.DefaultableBoolean.True, lo_Daily.UltraCalendarLook1.DaysOfYearLook(#3/2/2015#).Appearance.FontData.Bold)
        Assert.NotEqual(Infragistics.Win.DefaultableBoolean.True, lo_Daily.UltraCalendarLook1.DaysOfYearLook(#3/10/2015#).Appearance.FontData.Bold)
        Assert.Equal("", AllMessages())
    End Sub

    <Fact>
    Public Sub AFailedApprovalKeepsTheManagersTicks()
        Start()
        Dim ll_Stm As Long = Submit(AddEmployee("ravi"), Date.Today.AddDays(-3), 7.5)
        Dim lo_Form As frmApproveTimesheet = CType(ClickMenu("tsmiRMTmsApprove"), frmApproveTimesheet)
        Tick(lo_Form.grdApp, "Approve", 0)
        ' The database refuses the change (as a full disk or a locked file would).
        clsDataStore.Access.UpdateStatement("CREATE TRIGGER NoApprove BEFORE UPDATE ON SubmitTimesheet BEGIN SELECT RAISE(ABORT, 'database is full'); END")
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Contains("database is full", AllMessages())
        Assert.DoesNotContain("Record Saved!", AllMessages())
        ' The failed save keeps the row and its Approve tick, so the manager can save again
        ' without ticking again.
        Assert.Equal(1, lo_Form.grdApp.Rows.Count)
        Assert.True(CBool(lo_Form.grdApp.Rows(0).Cells("Approve").Value))
        clsDataStore.Access.UpdateStatement("DROP TRIGGER NoApprove")
        ' Once the trigger is dropped, the same save with the kept tick succeeds and the week
        ' reaches 6.
        lo_Form.btnSave.PerformClick()
        Pump()
        Assert.Equal(6L, CLng(clsDataStore.Access.GetSingleValue("SELECT stmStatus_syscID FROM SubmitTimesheet WHERE stmID = ?", New Object() {ll_Stm})))
    End Sub
End Class
