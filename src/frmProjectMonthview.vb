' Shows a month calendar of the daily hours booked by an employee, who is picked from a tree of
' the current user, that user's projects and the employees on each project. Loading the form fills
' the tree from the Employee, Project and EmployeeProject tables for gl_EmpID. Selecting a node
' with a numeric tag rebuilds the shared ldt_Date table and loads the summed TimeSheet hours per
' date for that employee. It then puts one locked, bold appointment for each date on UMonthview.
' Clicking the calendar refreshes the month and date labels from the active day or, when there is
' one, from the selected appointment.
Imports Infragistics.Win.UltraWinSchedule
Imports System.ComponentModel
Imports System.Math

Public Class frmProjectMonthview
    ''' <summary>
    ''' Employee whose hours are on the calendar, taken from the selected node's Tag in
    ''' tvwMonthView_AfterSelect.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Hours-per-date table, replaced by a new empty one from wp_DataTable on each numeric node
    ''' selection, so rows from the previous employee never mix in.
    ''' </summary>
    Private ldt_Date As DataTable
    ''' <summary>
    ''' Date of the appointment last clicked; it is set only in UMonthview_Click.
    ''' </summary>
    Private wd_Date As DateTime

    ''-----------------------------------------------------------------------------
    ''   Date        : 1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub wp_CreateTreeView()
        Dim ls_SQL As String
        Dim ltn_Employee As TreeNode
        Dim ldt_Employee, ldt_Project, ldt_EmpProject As DataTable
        Dim ldr_Employee, ldr_Project, ldr_EmpProject As DataRow
        Try
            Dim ltn_Project As TreeNode
            Dim ltn_EmpProject As TreeNode

            ' The tree has a root only for gl_EmpID itself, so at most one employee row is
            ' expected here.
            ls_SQL = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID
            ldt_Employee = clsDataStore.Access.FillStatement(ls_SQL)
            For Each ldr_Employee In ldt_Employee.Rows
                ltn_Employee = tvwMonthView.Nodes.Add(ldr_Employee("empName"))
                ltn_Employee.Tag = ldr_Employee("empID")
                ' Projects are looked up by gl_EmpID rather than by the row's empID; with the
                ' single-employee query above, both are the same.
                ls_SQL = "SELECT PMID,PMName FROM Project WHERE empID =" & gl_EmpID
                ldt_Project = clsDataStore.Access.FillStatement(ls_SQL)
                For Each ldr_Project In ldt_Project.Rows
                    ltn_Project = ltn_Employee.Nodes.Add(ldr_Project("PMName"))
                    ltn_Project.Text = ldr_Project("PMName")
                    ' The "P" prefix makes project tags non-numeric, so tvwMonthView_AfterSelect
                    ' ignores project nodes, while employee nodes, tagged with a bare empID, load
                    ' hours.
                    ltn_Project.Tag = "P" & ldr_Project("PMID")

                    ls_SQL = "SELECT EmployeeProject.epID, EmployeeProject.PmID, Employee.empName,Employee.empID FROM EmployeeProject INNER JOIN Employee ON EmployeeProject.empID = Employee.empID WHERE PMID=" & ldr_Project("PMID")
                    ldt_EmpProject = clsDataStore.Access.FillStatement(ls_SQL)
                    For Each ldr_EmpProject In ldt_EmpProject.Rows
                        ' The node is created with the empid as its text, which is replaced by the
                        ' employee name next, while the id stays in Tag.
                        ltn_EmpProject = ltn_Project.Nodes.Add(ldr_EmpProject("empid"))
                        ltn_EmpProject.Text = ldr_EmpProject("empName")
                        ltn_EmpProject.Tag = ldr_EmpProject("empid")

                    Next
                Next
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            ' Finally only releases locals; nodes already added stay, so an error midway leaves a
            ' partly built tree.
            ldr_Project = Nothing
            ldr_EmpProject = Nothing
            ldr_Employee = Nothing
            ls_SQL = Nothing
            ldt_Project = Nothing
            ldt_EmpProject = Nothing
            ltn_Employee = Nothing
        End Try
    End Sub

    ''-----------------------------------------------------------------------------
    ''  Date        : 1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub wp_DataTable()
        Try
            ' A new table is built on each call instead of clearing the old one.
            ldt_Date = New DataTable
            ' Columns.Add with no arguments creates a default-named column that is renamed here;
            ' later lines address columns by index 1 to 4, so this add order fixes those indexes.
            ldt_Date.Columns.Add.ColumnName = "TshStaticID"
            ldt_Date.Columns("TshStaticID").DataType = GetType(System.Int64)
            ' The auto-incrementing key starts at 1, so filled rows that carry no TshStaticID
            ' still get the unique keys 1, 2, 3 and so on.
            ldt_Date.PrimaryKey = New DataColumn() {ldt_Date.Columns("TshStaticID")}
            ldt_Date.Columns("TshStaticID").AutoIncrement = True
            ldt_Date.Columns("TshStaticID").AutoIncrementSeed = 1

            ldt_Date.Columns.Add.ColumnName = "TmsDate"
            ldt_Date.Columns(1).DataType = GetType(DateTime)
            ldt_Date.Columns.Add.ColumnName = "HoursWorked"
            ' HoursWorked is text, so the rounded number written back later is stored as a string.
            ldt_Date.Columns(2).DataType = GetType(String)
            ldt_Date.Columns(2).DefaultValue = ""
            ldt_Date.Columns.Add.ColumnName = "EmpID"
            ldt_Date.Columns(3).DataType = GetType(Long)
            ldt_Date.Columns.Add.ColumnName = "IsDeleted"
            ldt_Date.Columns(4).DataType = GetType(Boolean)
            ldt_Date.Columns(4).DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub

    ''-----------------------------------------------------------------------------
    ''   Date        : 1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub frmProjectMonthview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Only the tree is built here; the calendar stays empty until a node is selected.
            wp_CreateTreeView()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmProjectMonthview_Load()")
            Exit Sub
        End Try
    End Sub

    ''-----------------------------------------------------------------------------
    ''   Date    :   1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub frmprojectMonthView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the shared objfrmProMonthView reference when this form closes.
            objfrmProMonthView = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try

    End Sub

    ''-----------------------------------------------------------------------------
    ''   Date        : 1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub tvwMonthView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwMonthView.AfterSelect
        Dim ls_SQL As String
        Dim l_dr As DataRow
        Dim ld_date As DateTime
        Dim linew As Int32
        Dim strMonth As String
        Dim l_appearance As New Infragistics.Win.Appearance
        Try
            ' Employee root and project-member nodes carry numeric tags; project nodes, tagged
            ' with "P", fail this test and leave the calendar unchanged.
            If IsNumeric(e.Node.Tag) Then       'Limit Tag usage to good data
                wp_DataTable()
                wl_EmpID = CLng(e.Node.Tag)
                ' Old appointments are cleared so that switching employees does not stack their
                ' hours on the same days.
                Me.UMonthview.CalendarInfo.Appointments.Clear()
                ' Rows are grouped by date and empId, and HAVING keeps only the selected
                ' employee's groups, giving one summed total per date.
                ls_SQL = " SELECT TimeSheet.TmsDate AS TmsDate, Sum(TimeSheet.TmsNoOfHours) AS HoursWorked FROM TimeSheet GROUP BY TimeSheet.TmsDate, Timesheet.empId  Having(Timesheet.empId) = " & wl_EmpID
                clsDataStore.Access.FillStatement(ls_SQL, ldt_Date)
                For Each l_dr In ldt_Date.Rows
                    ld_date = CDate(l_dr("TmsDate"))
                    ' For example, a sum of 7.456 becomes 7.46 and goes back into the text column
                    ' as "7.46".
                    l_dr("HoursWorked") = Round(CDbl(l_dr("HoursWorked")), 2)
                    ' Each date gets one appointment whose subject reads like "7.46 Hrs ".
                    Me.UMonthview.CalendarInfo.Appointments.Add(ld_date, l_dr("HoursWorked") & " Hrs ").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    ' Count - 1 indexes the appointment just added; locking it stops the user from
                    ' editing the total.
                    Me.UMonthview.CalendarInfo.Appointments(Me.UMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
                Next
                Me.UMonthview.CalendarLook.DayAppearance.BackColor = Color.LemonChiffon
                Me.UMonthview.CalendarLook.DayOfWeekHeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                'remove these two lines if u want to rem kind of font scheme
                Me.UMonthview.CalendarLook.AlternateMonthDayAppearance.BackColor = System.Drawing.Color.LemonChiffon
                Me.UMonthview.CalendarLook.AlternateMonthDayAppearance.BackColor2 = System.Drawing.Color.Wheat
                Me.UMonthview.CalendarLook.AlternateMonthDayAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                ls_SQL = Nothing
                lblMonth.Text = Me.UMonthview.CalendarInfo.ActiveDay.Month.ToString
                Dim year As Date = Me.UMonthview.CalendarInfo.ActiveDay.Date
                ' year is a Date; its integer Year is turned into a string by this assignment.
                strMonth = year.Year
                ' InStr is 1-based, so as a 0-based Substring start linew lands just past the
                ' hyphen, and the +1 skips one more character; for "A - B", InStr gives 3 and
                ' Substring(4) gives "B". With no hyphen, InStr gives 0 and only the first
                ' character is dropped.
                linew = InStr(1, lblMonth.Text, "-")
                lblMonth.Text = lblMonth.Text.Substring(linew + 1) & " - " & strMonth
                lblDate.Text = Me.UMonthview.CalendarInfo.ActiveDay.Date
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "tvwMonthView_AfterSelect()")
            Exit Sub
        Finally
            l_dr = Nothing
        End Try

    End Sub

    ''-----------------------------------------------------------------------------
    ''   Date        : 1/28/08
    ''-----------------------------------------------------------------------------
    Private Sub UMonthview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UMonthview.Click
        Dim linew As Int32
        Dim strMonth As String
        Try
            ' Labels are first set from the active day so they still update when no appointment is
            ' selected.
            lblDate.Text = Me.UMonthview.CalendarInfo.ActiveDay.Date
            lblMonth.Text = Me.UMonthview.CalendarInfo.ActiveDay.Month.ToString
            strMonth = Me.UMonthview.CalendarInfo.ActiveDay.Date.Year
            linew = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(linew + 1) & " - " & strMonth
            ' With no appointment selected, SelectedAppointments(0) throws and the empty Catch
            ' ends the handler, leaving the active-day labels in place.
            wd_Date = Me.UMonthview.CalendarInfo.SelectedAppointments(0).Day.Date
            lblMonth.Text = Me.UMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString
            strMonth = Me.UMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year
            linew = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(linew + 1) & " - " & strMonth
            lblDate.Text = wd_Date
        Catch ex As Exception
        End Try
    End Sub

    ''-----------------------------------------------------------------------------
    ''  Date        : 1/8/08
    ''-----------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closing the form raises Closing, which clears objfrmProMonthView.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click()")
            Exit Sub
        End Try

    End Sub
End Class
