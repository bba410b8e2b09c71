Imports System.IO

''' <summary>
''' Reports (My, Project Manager, Reporting Manager, Organization) and the MIS screens, opened from the main menu
''' on timesheets, expenses and leave entered through the data layer.
''' </summary>
Public Class ReportTests
    ''' <summary>
    ''' Read once, so every seeded date and every expected date string in these tests use the same
    ''' day, even if a run crosses midnight.
    ''' </summary>
    Private Shared ReadOnly ToDay As Date = Date.Today

    ''' <summary>
    ''' Fresh database and main window, then: galbetia (1) owns projects "Test project" (1) and "Second" (2);
    ''' Bob (2) reports to galbetia, costs 10/h (OT 15/h), works on project 1. Timesheets: galbetia today
    ''' Test project/Coding 3 h + Second/Testing 2 h, a month ago Test project/Coding 4 h; Bob today Test
    ''' project/Testing 5 h. Expenses today: galbetia Travel 25.5, Bob Travel 10. Bob has 10 days of Sick leave
    ''' and took one full and one half day of it last month.
    ''' </summary>
    Private Shared Sub Seed()
        ' A report screen left open by an earlier test would only be focused by its menu: close it first.
        For Each lo_Open As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Name.Contains("Report") OrElse f.Name.Contains("MIS")).ToList()
            ' ToList copied the matching forms first, because closing a form removes it from
            ' Application.OpenForms, and that collection cannot change while it is being
            ' enumerated.
            lo_Open.Close()
        Next
        ' The inserts below use the literal IDs 1 and 2 without inserting employee 1 or project 1,
        ' so they rely on the fresh database already holding those rows and on each new row here
        ' taking the next ID.
        OpenMain()
        ' Each "?" is positional and is filled from the array in order, so the order of the values
        ' must match the order of the column list.
        Dim A As Action(Of String, Object()) = Sub(sql, p) clsDataStore.Access.InsertStatement(sql, p)
        A("INSERT INTO Task (tsName, tsISActive, tsIncludeInWrkHrs) VALUES (?, ?, ?)", {"Coding", True, True})
        A("INSERT INTO Task (tsName, tsISActive, tsIncludeInWrkHrs) VALUES (?, ?, ?)", {"Testing", True, True})
        ' The timesheet details and expenses below all use work ID 1, which the reports show as
        ' "Phase 1".
        A("INSERT INTO [Work] (WMName, PMId, WMIsActive) VALUES (?, ?, ?)", {"Phase 1", 1, True})
        ' This project gets ID 2, which the first seeded timesheet uses for its Testing line.
        A("INSERT INTO Project (PMName, empID, PMStartDate, PMIsActive) VALUES (?, ?, ?, ?)", {"Second", 1, ToDay, True})
        ' Employee 2 reports to employee 1 at 10 per hour, so the 5 hours seeded today cost 5 × 10
        ' = 50 in the cost reports. Its overtime rate of 15 multiplies 0 OT hours.
        A("INSERT INTO Employee (empName, empLoginID, empPassword, profID, empIsActive, empReportingMngr_empID, empCostPerHr, empOTCostPerHr) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
          {"Bob", "bob", "x", 1, True, 1, 10.0, 15.0})
        ' Only employee 2 is assigned to project 1 here;
        ' AManagerOnHisOwnProjectIsListedOnceInTheCombos adds employee 1 on top of his ownership.
        A("INSERT INTO EmployeeProject (empId, pmId) VALUES (?, ?)", {2, 1})
        ' Becomes expense type 1, which each ExpenseDetail row below uses; the expense MIS shows
        ' it as "Travel".
        A("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", {4, "Travel", True})
        A("INSERT INTO Leave (lvName, lvIsActive) VALUES (?, ?)", {"Sick", True})
        ' The leave balance is worked from this allowance: 10 − (1 + 0.5) = 8.5.
        A("INSERT INTO EmployeeLeave (empID, lvID, elvDays) VALUES (?, ?, ?)", {2, 1, 10})
        ' {1, 1, 9, 3} is project 1, task Coding, 09:00 to 12:00. {2, 2, 13, 2} is project 2, task
        ' Testing, 13:00 to 15:00. The header gets 3 + 2 = 5 h, and the reports show the span as
        ' 09:00–15:00.
        Timesheet(1, ToDay, {1, 1, 9, 3}, {2, 2, 13, 2})
        Timesheet(1, ToDay.AddMonths(-1), {1, 1, 9, 4})
        Timesheet(2, ToDay, {1, 2, 9, 5})
        ' The leave days are timesheet rows with no hours and no details.
        ' LeaveReportsCountHalfDaysAsHalfAgainstTheAllowance expects the row with lvType_syscID 0
        ' to count 1 day and the row with 7 to count 0.5.
        A("INSERT INTO Timesheet (tmDate, empID, tmOTHours, tmNoOfHours, lvID, lvType_syscID) VALUES (?, ?, 0, 0, 1, 0)", {ToDay.AddMonths(-1), 2})
        A("INSERT INTO Timesheet (tmDate, empID, tmOTHours, tmNoOfHours, lvID, lvType_syscID) VALUES (?, ?, 0, 0, 1, 7)", {ToDay.AddMonths(-1).AddDays(1), 2})
        ' Each tuple is {empID, description, amount}. Both expenses go on project 1, work 1 and
        ' task 1 with status 4, which the reports show as Test project, Phase 1, Coding and
        ' "Submitted".
        For Each e As Object() In {New Object() {1, "Taxi", 25.5}, New Object() {2, "Bus", 10.0}}
            A("INSERT INTO Expense (expDate, expDescription, expTotalAmount, empID, pmID, wmID, tsID, expStatus_syscID) VALUES (?, ?, ?, ?, 1, 1, 1, 4)", {ToDay, e(1), e(2), e(0)})
            ' MAX(expID) ties the detail to the expense inserted on the line before. This holds
            ' only while these inserts run one after another and the IDs rise.
            A("INSERT INTO ExpenseDetail (expID, exdType_usrcID, exdDescription, exdAmount) VALUES ((SELECT MAX(expID) FROM Expense), 1, ?, ?)", {e(1), e(2)})
        Next
    End Sub

    ''' <summary>One timesheet of that employee and date; each line is {PMID, tsID, from hour, hours}.</summary>
    Private Shared Sub Timesheet(ByVal empID As Integer, ByVal day As Date, ByVal ParamArray lines As Integer()())
        ' The header's hours are the sum of its lines, so {1,1,9,3} and {2,2,13,2} give 5. No
        ' lines gives a header of 0 hours and no details.
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, empID, tmOTHours, tmNoOfHours, tmStatus_syscID) VALUES (?, ?, 0, ?, 4)",
                                            {day, empID, lines.Sum(Function(l) l(3))})
        For Each l As Integer() In lines
            ' MAX(tmID) picks the header inserted just above, in the same way as the expense
            ' details in Seed.
            clsDataStore.Access.InsertStatement("INSERT INTO TimeSheetDetail (tmID, PMID, WMID, tsID, TmdFromTime, TmdToTime, tmdNoOfHours) VALUES ((SELECT MAX(tmID) FROM Timesheet), ?, 1, ?, ?, ?, ?)",
                                                {l(0), l(1), day.AddHours(l(2)), day.AddHours(l(2) + l(3)), l(3)})
        Next
    End Sub

    ''' <summary>Selects the tree node with that tag, as a click does.</summary>
    Private Shared Sub Pick(ByVal tree As TreeView, ByVal tag As Integer)
        ' Declared first and assigned afterwards, so the lambda can call itself through this
        ' variable.
        Dim lo_Find As Func(Of TreeNodeCollection, TreeNode) = Nothing
        lo_Find = Function(nodes)
                      For Each n As TreeNode In nodes
                          ' Tags are compared as strings because a node's Tag is an Object whose
                          ' type may differ from Integer. The search is depth-first, so the first
                          ' match in tree order wins.
                          If CStr(n.Tag) = CStr(tag) Then Return n
                          Dim lo_Found As TreeNode = lo_Find(n.Nodes)
                          If lo_Found IsNot Nothing Then Return lo_Found
                      Next
                      Return Nothing
                  End Function
        ' When no node carries the tag, lo_Find returns Nothing and the selection is cleared.
        tree.SelectedNode = lo_Find(tree.Nodes)
        Pump()
    End Sub

    ''' <summary>The grid's visible cells, a row a line, cells joined by "|" (dates as yyyy-MM-dd).</summary>
    Private Shared Function Shown(ByVal grid As DataGridView) As String
        ' Hidden columns are skipped. Convert.ToString turns Nothing and DBNull into "", so an
        ' empty cell still leaves its "|", as in "…|5|".
        Return String.Join(vbLf, grid.Rows.Cast(Of DataGridViewRow).Select(
            Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.OwningColumn.Visible).Select(
                Function(c) If(TypeOf c.Value Is Date, CDate(c.Value).ToString("yyyy-MM-dd"), Convert.ToString(c.Value))))))
    End Function

    Private Shared Function Chart(ByVal form As Form, ByVal name As String) As Infragistics.Win.UltraWinChart.UltraChart
        ' Find searches nested controls too; Single throws unless exactly one control has that
        ' name.
        Return CType(form.Controls.Find(name, True).Single(), Infragistics.Win.UltraWinChart.UltraChart)
    End Function

    Private Shared Function D(ByVal day As Date) As String
        ' Uses the same format as Shown, so expected strings built with D compare equal to the
        ' grid's dates.
        Return day.ToString("yyyy-MM-dd")
    End Function

    ' ---------------------------------------------------------------- Reports

    <Fact>
    Public Sub MyReportSumsHoursPerProjectForEachPeriod()
        Seed()
        Dim lo_Form As frmMyReport = CType(ClickMenu("tsmiMyReport"), frmMyReport)
        ' Tree tag 1003 shows only today's hours: Second 2 and Test project 3. The 4 h from a
        ' month ago is absent.
        Pick(lo_Form.tvMyReports, 1003)
        Assert.Equal("Second|2" & vbLf & "Test project|3", Shown(lo_Form.grdReports))
        ' Tag 1004 shows only the month-old 4 h.
        Pick(lo_Form.tvMyReports, 1004)
        Assert.Equal("Test project|4", Shown(lo_Form.grdReports))
        ' Tag 1005 adds both periods, so Test project has 3 + 4 = 7.
        Pick(lo_Form.tvMyReports, 1005)
        Assert.Equal("Second|2" & vbLf & "Test project|7", Shown(lo_Form.grdReports))
        ' Tag 1 shows one row per timesheet: today's, from its first start at 09:00 to its last
        ' end at 15:00, with 5 h.
        Pick(lo_Form.tvMyReports, 1)
        Assert.Equal(D(ToDay) & "|09:00|15:00|5", Shown(lo_Form.grdReports))
        ' Only the licence check's message of the start was shown.
        Assert.Equal(1, Messages.Count)
    End Sub

    <Fact>
    Public Sub ExportWritesTheShownReportToAWorkbook()
        Seed()
        Dim lo_Form As frmMyReport = CType(ClickMenu("tsmiMyReport"), frmMyReport)
        Pick(lo_Form.tvMyReports, 1005)
        ' Cleared so the export's message is Messages(0).
        Messages.Clear()
        lo_Form.btnExExcel.PerformClick()
        Pump()
        Assert.StartsWith("Data exported to Excel ! Filename: ", Messages(0))
        ' The file name is whatever follows the fixed message prefix.
        Dim ls_File As String = Messages(0).Substring("Data exported to Excel ! Filename: ".Length)
        Assert.EndsWith(".xls", ls_File)
        Dim ls_Xml As String = File.ReadAllText(ls_File)
        ' Deleted right after reading, so the file is gone even if an assertion below fails.
        File.Delete(ls_File)
        ' The workbook is SpreadsheetML XML despite the .xls name. It holds the 7 shown for Test
        ' project and no "Employee Name" column, which the grid does not show.
        Assert.Contains("urn:schemas-microsoft-com:office:spreadsheet", ls_Xml)
        Assert.Contains(">Test project<", ls_Xml)
        Assert.Contains("ss:Type=""Number"">7<", ls_Xml)
        Assert.DoesNotContain(">Employee Name<", ls_Xml)
        ' No program opens .xls files here: the code's own error box follows the export message.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub ProjectManagerReportCostsHoursAndAddsExpensesToActuals()
        Seed()
        Dim lo_Form As frmPMReport = CType(ClickMenu("tsmiPMReport"), frmPMReport)
        ' Tag 5 lists the timesheets of employee 1's projects, with employee 1 shown as "Admin".
        ' Only employee 2's row has a cost: 5 h × 10 = 50. Employee 1 has no rate, so his cells
        ' are empty.
        Pick(lo_Form.tvMyReports, 5)
        Assert.Equal(D(ToDay.AddMonths(-1)) & "|Admin|Test project|4|" & vbLf & D(ToDay) & "|Admin|Second|2|" & vbLf &
                     D(ToDay) & "|Admin|Test project|3|" & vbLf & D(ToDay) & "|Bob|Test project|5|50", Shown(lo_Form.grdReports))
        ' The hours column sums every period: Test project 3 + 4 + 5 = 12, Second 2.
        Pick(lo_Form.tvMyReports, 61)
        ' Actual cost of Test project: Bob's 5 h at 10 plus both expenses (25.5 + 10); galbetia has no rate.
        Assert.Equal("Second||||2" & vbLf & "Test project||85.5||12", Shown(lo_Form.grdReports))
        ' Only the row count is checked for tag 52.
        Pick(lo_Form.tvMyReports, 52)
        Assert.Equal(2, lo_Form.grdReports.Rows.Count)
    End Sub

    <Fact>
    Public Sub ReportingManagerReportShowsOnlyTheReportsTimesheetsAndExpenses()
        Seed()
        Dim lo_Form As frmRMReport = CType(ClickMenu("tsmiRMReport"), frmRMReport)
        ' Only employee 2, who reports to employee 1, appears, with a 09:00–14:00 span of 5 h.
        Pick(lo_Form.tvRMReports, 3)
        Assert.Equal(D(ToDay) & "|Bob|09:00|14:00|5|", Shown(lo_Form.grdReports))
        Pick(lo_Form.tvRMReports, 12)
        ' Cost columns: 5 h × 10 = 50, 0 OT h × 15 = 0, total 50.
        Assert.Equal(D(ToDay) & "|Bob|09:00|14:00|5|0|50|0|50|", Shown(lo_Form.grdReports))
        Pick(lo_Form.tvRMReports, 51)
        ' Only employee 2's 10 Bus expense shows. Employee 1's own Taxi expense is not listed.
        Assert.Equal(D(ToDay) & "|Bob|Test project|Phase 1|Coding||Submitted|10|Bus", Shown(lo_Form.grdReports))
    End Sub

    <Fact>
    Public Sub MonthReportsLeaveOutTheSameMonthOfEarlierYears()
        Seed()
        ' Same day a year back for both employees, and thirteen months back for employee 2. Each
        ' falls in today's or last month's month number but in an earlier year, so none may appear
        ' below.
        Timesheet(1, ToDay.AddYears(-1), {1, 1, 9, 8})
        Timesheet(2, ToDay.AddYears(-1), {1, 2, 9, 8})
        Timesheet(2, ToDay.AddMonths(-13), {1, 2, 9, 8})
        Dim lo_My As frmMyReport = CType(ClickMenu("tsmiMyReport"), frmMyReport)
        Pick(lo_My.tvMyReports, 1003)
        Assert.Equal("Second|2" & vbLf & "Test project|3", Shown(lo_My.grdReports))
        Dim lo_RM As frmRMReport = CType(ClickMenu("tsmiRMReport"), frmRMReport)
        Pick(lo_RM.tvRMReports, 1)
        Assert.Equal(D(ToDay) & "|Bob|09:00|14:00|5|", Shown(lo_RM.grdReports))
        Pick(lo_RM.tvRMReports, 2)
        ' No row at all: the thirteen-month-old sheet is not counted with the month before.
        Assert.Equal(0, lo_RM.grdReports.Rows.Count)
    End Sub

    <Fact>
    Public Sub LeaveReportsCountHalfDaysAsHalfAgainstTheAllowance()
        Seed()
        Dim lo_Form As frmRMReport = CType(ClickMenu("tsmiRMReport"), frmRMReport)
        Pick(lo_Form.tvRMReports, 21)
        ' A full day counts 1 and the lvType_syscID 7 day counts 0.5.
        Assert.Equal(D(ToDay.AddMonths(-1)) & "|Bob|Sick|1|" & vbLf & D(ToDay.AddMonths(-1).AddDays(1)) & "|Bob|Sick|0.5|", Shown(lo_Form.grdReports))
        Pick(lo_Form.tvRMReports, 22)
        ' No date cell. Allowance 10, taken 1 + 0.5 = 1.5, left 10 − 1.5 = 8.5.
        Assert.Equal("|Bob|Sick|10|1.5|8.5", Shown(lo_Form.grdReports))
    End Sub

    <Fact>
    Public Sub OrganizationReportCoversEveryEmployee()
        Seed()
        Dim lo_Form As frmOrganizationReport = CType(ClickMenu("tsmiOrgReport"), frmOrganizationReport)
        Pick(lo_Form.tvOrgReports, 10)
        ' Both employees appear. Employee 1's cost cells are empty because he has no rate, while
        ' employee 2's cost is 5 × 10 = 50.
        Assert.Equal(D(ToDay) & "|Admin|09:00|15:00|5|0||||" & vbLf & D(ToDay) & "|Bob|09:00|14:00|5|0|50|0|50|", Shown(lo_Form.grdReports))
        Pick(lo_Form.tvOrgReports, 31)
        ' Both expenses are listed, employee 1's Taxi 25.5 included, unlike the reporting
        ' manager's list.
        Assert.Equal(D(ToDay) & "|Admin|Test project|Phase 1|Coding||Submitted|25.5|Taxi" & vbLf &
                     D(ToDay) & "|Bob|Test project|Phase 1|Coding||Submitted|10|Bus", Shown(lo_Form.grdReports))
    End Sub

    ' ---------------------------------------------------------------- MIS

    <Fact>
    Public Sub MyMISSharesHoursPerProjectInThePeriodAndChartsThem()
        Seed()
        Dim lo_Form As frmMyMIS = CType(ClickMenu("tsmiMyMIS"), frmMyMIS)
        Pick(lo_Form.tvMyMIS, 1)
        ' A date bounds the run only with Checked set, which is why both are set.
        lo_Form.dtpFromDate.Value = ToDay : lo_Form.dtpFromDate.Checked = True
        lo_Form.dtpToDate.Value = ToDay : lo_Form.dtpToDate.Checked = True
        lo_Form.btnShow.PerformClick()
        Pump()
        ' Shares of today's 5 h: 3/5 = 60 and 2/5 = 40. The chart gets the projects in the same
        ' order but no Total row.
        Assert.Equal("Test project|3|60" & vbLf & "Second|2|40" & vbLf & "Total|5|100", Shown(lo_Form.grdMyMIS))
        Dim lo_Chart As DataTable = CType(Chart(lo_Form, "ucMyMIS").DataSource, DataTable)
        Assert.Equal({"Test project", "Second"}, lo_Chart.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Project"))).ToArray())
    End Sub

    <Fact>
    Public Sub MyMISSetsTheChosenProjectAgainstOthers()
        Seed()
        Dim lo_Form As frmMyMIS = CType(ClickMenu("tsmiMyMIS"), frmMyMIS)
        Pick(lo_Form.tvMyMIS, 1)
        ' The combo is set by value: the PMID of the item whose PMName is "Second".
        lo_Form.cboProject.SelectedValue = lo_Form.cboProject.Items.Cast(Of DataRowView).First(Function(r) CStr(r("PMName")) = "Second")("PMID")
        lo_Form.btnShow.PerformClick()
        Pump()
        ' With no dates checked, all of employee 1's hours count. Second has 2, Others 3 + 4 = 7,
        ' total 9. 2/9 = 22.22 and 7/9 = 77.78, rounded to two places.
        Assert.Equal("Second|2|22.22" & vbLf & "Others|7|77.78" & vbLf & "Total|9|100", Shown(lo_Form.grdMyMIS))
    End Sub

    <Fact>
    Public Sub AManagerOnHisOwnProjectIsListedOnceInTheCombos()
        Seed()
        ' Employee 1 now owns project 1 and is also assigned to it, so a union of both lists
        ' without removing duplicates would show him, or the project, twice.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empId, pmId) VALUES (?, ?)", {1, 1})
        Dim lo_My As frmMyMIS = CType(ClickMenu("tsmiMyMIS"), frmMyMIS)
        Pick(lo_My.tvMyMIS, 1)
        Assert.Equal(1, lo_My.cboProject.Items.Cast(Of DataRowView).Count(Function(r) CStr(r("PMName")) = "Test project"))
        Dim lo_PM As frmPMMIS = CType(ClickMenu("tsmiPMMIS"), frmPMMIS)
        Assert.Equal(1, lo_PM.cboEmployee.Items.Cast(Of DataRowView).Count(Function(r) CStr(r("empName")) = "Admin"))
    End Sub

    <Fact>
    Public Sub EnlargeOpensTheChartOfTheLastRun()
        Seed()
        Dim lo_Form As frmMyMIS = CType(ClickMenu("tsmiMyMIS"), frmMyMIS)
        ' Tag 3 summarises employee 1's expenses by type: only Travel, 25.5.
        Pick(lo_Form.tvMyMIS, 3)
        lo_Form.btnShow.PerformClick()
        Pump()
        Dim lo_Enlarge As frmMISEnlarge = Nothing
        ' Starts at -1, so a handler that never ran fails the row assertion.
        Dim lo_Rows As Integer = -1
        OnForm = Sub(f)
                     lo_Enlarge = TryCast(f, frmMISEnlarge)
                     ' The enlarged chart holds one row, Travel, and no Total row. The window is
                     ' closed here so the click can return.
                     lo_Rows = CType(Chart(lo_Enlarge, "ucMIS").DataSource, DataTable).Rows.Count
                     Assert.Equal("Expense Summary", Chart(lo_Enlarge, "ucMIS").TitleBottom.Text)
                     lo_Enlarge.btnClose.PerformClick()
                 End Sub
        lo_Form.btnEnlarge.PerformClick()
        Pump()
        Assert.NotNull(lo_Enlarge)
        Assert.Equal(1, lo_Rows)
        Assert.Equal("Travel|25.5|100" & vbLf & "Total|25.5|100", Shown(lo_Form.grdMyMIS))
    End Sub

    <Fact>
    Public Sub APeriodEndingBeforeItStartsShowsNoData()
        Seed()
        Dim lo_Form As frmMyMIS = CType(ClickMenu("tsmiMyMIS"), frmMyMIS)
        Pick(lo_Form.tvMyMIS, 2)
        lo_Form.dtpFromDate.Value = ToDay : lo_Form.dtpFromDate.Checked = True
        ' The To date is a day before the From date.
        lo_Form.dtpToDate.Value = ToDay.AddDays(-1) : lo_Form.dtpToDate.Checked = True
        lo_Form.btnShow.PerformClick()
        Pump()
        ' Neither grid nor chart gets a source; the chart shows its empty text instead.
        Assert.Null(lo_Form.grdMyMIS.DataSource)
        Assert.Null(Chart(lo_Form, "ucMyMIS").DataSource)
        Assert.Equal("Data not available", Chart(lo_Form, "ucMyMIS").EmptyChartText)
    End Sub

    <Fact>
    Public Sub ProjectManagerMISWeighsTimesheetCostAgainstExpenses()
        Seed()
        Dim lo_Form As frmPMMIS = CType(ClickMenu("tsmiPMMIS"), frmPMMIS)
        Pick(lo_Form.tvPMMIS, 4)
        lo_Form.btnShow.PerformClick()
        Pump()
        ' Timesheet cost is employee 2's 5 × 10 = 50, and expenses are 25.5 + 10 = 35.5, total
        ' 85.5. 50/85.5 = 58.48% and 35.5/85.5 = 41.52%.
        Assert.Equal("Timesheet|50|58.48" & vbLf & "Expense|35.5|41.52" & vbLf & "Total|85.5|100", Shown(lo_Form.grdPMMIS))
        ' galbetia's hours have no cost: the timesheet share is empty in the first row and counts as 0.
        lo_Form.cboEmployee.SelectedIndex = 1
        ' Index 1 is employee 1, shown as "Admin". His only cost is his 25.5 expense, so it takes
        ' 100%.
        Assert.Equal("Admin", lo_Form.cboEmployee.Text)
        lo_Form.btnShow.PerformClick()
        Pump()
        Assert.Equal("Timesheet|0|0" & vbLf & "Expense|25.5|100" & vbLf & "Total|25.5|100", Shown(lo_Form.grdPMMIS))
        ' A period with neither cost shows no data.
        lo_Form.dtpFromDate.Value = ToDay.AddMonths(-1) : lo_Form.dtpFromDate.Checked = True
        lo_Form.btnShow.PerformClick()
        Pump()
        Assert.Null(lo_Form.grdPMMIS.DataSource)
        Assert.Equal("Data not available", Chart(lo_Form, "ucPMMIS").EmptyChartText)
        ' One message in all, as in MyReportSumsHoursPerProjectForEachPeriod: none of the three
        ' runs added another.
        Assert.Equal(1, Messages.Count)
    End Sub

    <Fact>
    Public Sub ReportingManagerMISCountsOnlyTheReports()
        Seed()
        Dim lo_Form As frmRMMIS = CType(ClickMenu("tsmiRMMIS"), frmRMMIS)
        Pick(lo_Form.tvRMMIS, 1)
        lo_Form.btnShow.PerformClick()
        Pump()
        ' Only employee 2's 5 h on Test project count; employee 1's own hours are left out.
        Assert.Equal("Test project|5|100" & vbLf & "Total|5|100", Shown(lo_Form.grdRMMIS))
    End Sub

    <Fact>
    Public Sub OrganizationMISSumsTasksOfEveryone()
        Seed()
        Dim lo_Form As frmOrganizationMIS = CType(ClickMenu("tsmiOrgMIS"), frmOrganizationMIS)
        Pick(lo_Form.tvOrgMIS, 2)
        lo_Form.btnShow.PerformClick()
        Pump()
        ' Coding is employee 1's 3 + 4 = 7. Testing is employee 1's 2 plus employee 2's 5 = 7.
        ' Each is half of 14.
        Assert.Equal("Coding|7|50" & vbLf & "Testing|7|50" & vbLf & "Total|14|100", Shown(lo_Form.grdOrgMIS))
    End Sub
End Class
