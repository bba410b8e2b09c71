' Shows an employee tree and, for the selected employee, a month calendar that marks each day with
' the hours worked. On load the form applies module rights to the toolbar, builds the tree from
' the Employee table and creates the empty odt_Date table. Selecting a node with a numeric Tag
' stores it in wl_EmpID and calls wp_Fill. wp_Fill queries the timesheets into odt_Date and adds
' one locked, bold appointment per day. The previous and next buttons move the active day to the
' first of the adjacent month and refresh the month label through wp_GetMonth.
Imports GalbetiaKey.clsDataStore
Imports System.Data.OleDb
Imports System.Reflection

Public Class frmOrganizationMonthview
    Implements IMaster

    ''' <summary>
    ''' Employee ID of the last tree node selected with a numeric Tag; wp_Fill concatenates it into
    ''' the query's HAVING clause.
    ''' </summary>
    Dim wl_EmpID As Long

    ''' <summary>
    ''' Built once by wp_DataTable during Load and cleared and refilled by every wp_Fill, so
    ''' wp_DataTable must run first.
    ''' </summary>
    Dim odt_Date As DataTable
    ''' <summary>
    ''' Filled by gp_CheckModuleRights in wp_CheckRightsOnLoad and then used to enable or disable
    ''' toolbar items.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Modify As Boolean
    Dim wb_Delete As Boolean

#Region " - IMASTER IMPLEMENTATION -"
    ''' <summary>
    ''' Of the IMaster members, only wp_Fill has a body here; this function returns the default
    ''' False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub
    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub
    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub
    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim odr_Row As DataRow
        Dim odt_TmpDate As Date
        Dim ols_Color As New Infragistics.Win.Appearance
        Dim ols_SelectString As String = ""
        Try
            ' Both the table and the calendar are emptied so that days from the previously
            ' selected employee do not remain.
            odt_Date.Clear()
            UmvsMonthview.CalendarInfo.Appointments.Clear()
            ' The GROUP BY on date, include flag and employee yields one summed row per day and
            ' flag, and HAVING keeps the current employee and tasks flagged for work hours. A
            ' timesheet with no detail has a null flag after the left joins, fails the equality
            ' and is dropped.
            ols_SelectString = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " _
                               & " FROM (Timesheet " _
                               & " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " _
                               & " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " _
                               & " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID " _
                               & " HAVING Timesheet.empID = " & wl_EmpID _
                               & " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            ' Rows are loaded into odt_Date, whose HoursWorked column was declared as String, so
            ' the sum arrives as text.
            Access.FillStatement(ols_SelectString, odt_Date)
            For Each odr_Row In odt_Date.Rows
                odt_TmpDate = CDate(odr_Row("TmDate"))
                ' A day whose summed hours are null gets no appointment.
                If IsDBNull(odr_Row("HoursWorked")) Then
                    Continue For
                Else
                    ' The text is converted back to Double, rounded and stored again as text; for
                    ' example 7.456 becomes "7.46".
                    odr_Row("HoursWorked") = Math.Round(CDbl(odr_Row("HoursWorked")), 2)
                End If

                ' The appointment is placed on the row's date with text such as "7.46 Hrs " and
                ' bold font.
                UmvsMonthview.CalendarInfo.Appointments.Add(odt_TmpDate, CStr(odr_Row("HoursWorked") & " Hrs ")).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                ' The appointment just added is the last in the collection, so index Count - 1
                ' reaches it to lock it.
                UmvsMonthview.CalendarInfo.Appointments(UmvsMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
            Next odr_Row
            ols_SelectString = Nothing

            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim wdt_Temp As DateTime = UmvsMonthview.CalendarInfo.ActiveDay.Date
            Dim wl_Year As String = CStr(wdt_Temp.Year)
            ' InStr returns 0 when the text has no "-", so Substring(1) then drops only the first
            ' character.
            Dim wl_Temp As Integer = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wl_Temp + 1) + " - " + wl_Year
            ' Only this assignment is kept. It gives the abbreviated month of the active day, such
            ' as "Mar", and the year of the active day.
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) + " " + wl_Year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ' Releases the loop's row reference whether or not the fill failed.
            odr_Row = Nothing
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

#Region " - FORM EVENTS -"

    Private Sub frmOrganizationMonthview_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the shared reference so ObjectForm no longer points at this closed instance.
            ObjectForm.objfrmOrgMonthview = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub frmOrganizationMonthview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Rights are applied first, then the tree and the table schema are built. Nodes(0) is
            ' the "Organization View" root because wp_CreateTreeView adds it first.
            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_DataTable()
            tvOrgMonthview.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " - CONTROL EVENTS -"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tvOrgMonthview_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrgMonthview.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Employee nodes carry empID as their Tag, and the root carries 0, which is numeric,
            ' so selecting the root runs wp_Fill with employee ID 0.
            If IsNumeric(e.Node.Tag) Then
                wl_EmpID = CLng(e.Node.Tag)
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_months As Integer
        Dim wl_days As Integer
        wl_months = -1
        wl_days = 1


        Try
            ' The active day is read from uciMonthView, moved back one month and pinned to day 1.
            ' AddMonths clamps day 31 to the last day of a shorter month, and the day is then
            ' reset to 1 anyway.
            Dim wtmp_date As Date = uciMonthView.ActiveDay.Date
            Dim xyz As Date = (wtmp_date.AddMonths(wl_months))

            xyz = New Date(xyz.Year, xyz.Month, wl_days)
            ' The calendar scrolls to the target day before that day becomes the active day, so
            ' the label computed next reflects the new month.
            UmvsMonthview.ScrollDayIntoView(xyz, True)
            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(xyz, True)

            wp_GetMonth()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_months As Integer
        Dim wl_days As Integer
        wl_months = 1
        wl_days = 1


        Try
            ' Same steps as btnPrev_Click with one month forward; December steps into January of
            ' the next year through AddMonths.
            Dim wtmp_date As Date = uciMonthView.ActiveDay.Date
            Dim xyz As Date = (wtmp_date.AddMonths(wl_months))

            xyz = New Date(xyz.Year, xyz.Month, wl_days)
            UmvsMonthview.ScrollDayIntoView(xyz, True)
            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(xyz, True)

            wp_GetMonth()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub UmvsMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmvsMonthview.Click

        Dim wl_Temp As Integer
        Dim wl_year As String


        Try


            ' The label is first built from the active day. The second block then reads the first
            ' selected appointment. With no appointment selected, index 0 throws, the empty Catch
            ' swallows it and the active-day label stays.
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString

            wl_year = CStr(UmvsMonthview.CalendarInfo.ActiveDay.Date.Year)

            wl_Temp = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wl_Temp + 1) + " - " + wl_year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) + " " + wl_year

            lblMonth.Text = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString
            wl_year = CStr(UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year)
            wl_Temp = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wl_Temp + 1) + " - " + wl_year
            ' When an appointment is selected, the final text combines the active day's month with
            ' the year of that appointment's day.
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) + " " + wl_year


        Catch ex As Exception

        End Try
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region " - FUNCTIONS AND PROCEDURES -"
    Private Sub wp_CreateTreeView()
        Dim wstr_SelectString As String
        Dim owtn_MainRoot As TreeNode
        Dim owtn_CurrentNode As TreeNode
        Dim owtn_CurrentNodeEx As TreeNode
        Dim odt_EmployeeTable As New DataTable
        Dim odr_EmployeeRow As DataRow

        Try
            ' The root Tag is 0 so that AfterSelect treats the root as numeric.
            owtn_MainRoot = tvOrgMonthview.Nodes.Add("Organization View")
            owtn_MainRoot.Tag = 0


            '---- Employee Query ----
            Dim owtn_ExEMp As New TreeNode
            ' The ex-employee group is a second top-level node with no Tag, and it is added after
            ' the root, so Nodes(0) remains the root.
            owtn_ExEMp = tvOrgMonthview.Nodes.Add("ExEmployee")
            owtn_ExEMp.Text = "Ex Employee"

            wstr_SelectString = "SELECT empID,empName,empLeaveDate FROM Employee ORDER BY empName "
            odt_EmployeeTable = Access.FillStatement(wstr_SelectString)


            For Each odr_EmployeeRow In odt_EmployeeTable.Rows
                ' A null leave date puts the employee under the root, and any leave date puts them
                ' under Ex Employee. Names keep the query's alphabetical order within each group.
                If IsDBNull(odr_EmployeeRow("empLeaveDate")) Then
                    'Create Employee Nodes
                    With owtn_MainRoot.Nodes
                        ' The node is created with the ID as its text, which is replaced by the
                        ' name; the Tag keeps the ID for AfterSelect.
                        owtn_CurrentNode = .Add(odr_EmployeeRow("empID"))
                        owtn_CurrentNode.Text = CStr(odr_EmployeeRow("empName"))
                        owtn_CurrentNode.Tag = odr_EmployeeRow("empID")
                    End With
                Else
                    With owtn_ExEMp.Nodes
                        owtn_CurrentNodeEx = .Add(odr_EmployeeRow("empID"))
                        owtn_CurrentNodeEx.Text = CStr(odr_EmployeeRow("empName"))
                        owtn_CurrentNodeEx.Tag = odr_EmployeeRow("empID")
                    End With
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_DataTable()
        Try
            ' Schema that matches the query columns plus a few extra ones. TshStaticID is an
            ' auto-incrementing primary key starting at 1, so filled rows get keys without the SQL
            ' supplying them.
            odt_Date = New DataTable
            odt_Date.Columns.Add.ColumnName = "TshStaticID"
            odt_Date.Columns("TshStaticID").DataType = GetType(System.Int64)
            odt_Date.PrimaryKey = New DataColumn() {odt_Date.Columns("TshStaticID")}
            odt_Date.Columns("TshStaticID").AutoIncrement = True
            odt_Date.Columns("TshStaticID").AutoIncrementSeed = 1
            odt_Date.Columns.Add.ColumnName = "TmDate"
            odt_Date.Columns("TmDate").DataType = GetType(System.DateTime)
            odt_Date.Columns.Add.ColumnName = "HoursWorked"
            ' String rather than numeric so that wp_Fill can store the rounded hours as text; the
            ' default is an empty string.
            odt_Date.Columns("HoursWorked").DataType = GetType(System.String)
            odt_Date.Columns("HoursWorked").DefaultValue = ""
            odt_Date.Columns.Add.ColumnName = "EmpID"
            odt_Date.Columns("EmpID").DataType = GetType(System.Int64)
            ' Defaults to False for every row, because the query does not supply this column.
            odt_Date.Columns.Add.ColumnName = "IsDeleted"
            odt_Date.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_Date.Columns("IsDeleted").DefaultValue = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_GetMonth()
        Dim wl_Temp As Integer
        Dim wl_year As String


        Try
            ' Same label steps as the end of wp_Fill; only the last assignment's month
            ' abbreviation and year remain visible.
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString

            wl_year = CStr(UmvsMonthview.CalendarInfo.ActiveDay.Date.Year)

            wl_Temp = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wl_Temp + 1) + " - " + wl_year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) + " " + wl_year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Rights are only evaluated when a profile is set; for -1 the toolbar keeps its
            ' designer state. The 19 is passed unchanged to gp_CheckModuleRights.
            If ObjectForm.gl_ProfileID <> -1 Then
                Call modLogin.gp_CheckModuleRights(19, wb_Add, wb_Modify)

                'Module Rights---
                If wb_Add = False Then
                    ' Traced case by case through both blocks, items 0 and 2 end up enabled
                    ' exactly when wb_Add is True, whatever wb_Modify is.
                    tsOrgMonthView.Items(0).Enabled = False
                    tsOrgMonthView.Items(2).Enabled = False
                Else
                    If wb_Add = True Then
                        tsOrgMonthView.Items(0).Enabled = True
                        tsOrgMonthView.Items(2).Enabled = True
                    End If
                End If

                If wb_Modify = False And wb_Add = False Then
                    tsOrgMonthView.Items(2).Enabled = False
                Else
                    If wb_Modify = True And wb_Add = True Then
                        tsOrgMonthView.Items(2).Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            ' Hovering shows the orange arrow, and MouseLeave restores the green one; the next
            ' button uses the same pair.
            btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
