' Shows an employee's timesheet hours as a calendar month. On load it queries the summed hours per
' date for the employee in gl_EmpID and loads them into an in-memory DataTable. It then adds one
' locked, bold appointment per date, reading like "7.5 Hrs ". Month buttons, clicks and edits move
' or read the calendar's active day and then rebuild two labels: lblDate with the date, and
' lblMonth with an abbreviated month name and year. Double-clicking opens a timesheet form for
' some editions. Every handler shows exceptions in a message box except the click handler, which
' ignores them.
Imports System.ComponentModel
Public Class frmMonthView

    ''' <summary>
    ''' Holds the query results; its columns are defined in wp_DataTable, which the load handler
    ''' calls before FillStatement runs.
    ''' </summary>
    Dim odt_Date As DataTable
    ''' <summary>
    ''' Date of the first selected appointment, set and read only in the click handler.
    ''' </summary>
    Dim wd_Date As DateTime
    ''' <summary>
    ''' Builds the empty schema for odt_Date. TshStaticID is an auto-incrementing primary key
    ''' starting at 1, so each row gets a unique key even though the query selects no such column.
    ''' HoursWorked is a string so the rounded value can be written back and joined into appointment
    ''' text.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Date = New DataTable
            odt_Date.Columns.Add.ColumnName = "TshStaticID"
            odt_Date.Columns("TshStaticID").DataType = GetType(System.Int64)
            odt_Date.PrimaryKey = New DataColumn() {odt_Date.Columns("TshStaticID")}
            odt_Date.Columns("TshStaticID").AutoIncrement = True
            odt_Date.Columns("TshStaticID").AutoIncrementSeed = 1
            odt_Date.Columns.Add.ColumnName = "TmDate"
            odt_Date.Columns("TmDate").DataType = GetType(System.DateTime)
            odt_Date.Columns.Add.ColumnName = "HoursWorked"
            odt_Date.Columns("HoursWorked").DataType = GetType(System.String)
            odt_Date.Columns("HoursWorked").DefaultValue = ""
            odt_Date.Columns.Add.ColumnName = "EmpID"
            odt_Date.Columns("EmpID").DataType = GetType(System.Int64)
            odt_Date.Columns.Add.ColumnName = "IsDeleted"
            odt_Date.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_Date.Columns("IsDeleted").DefaultValue = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes both labels from the calendar's active day. Only the last assignment to lblMonth
    ''' survives. MonthName with True gives the abbreviated name, so in an English culture an active
    ''' day in March 2024 shows "Mar 2024".
    ''' </summary>
    Private Sub wp_GetMonth()
        Try
            lblDate.Text = UmvsMonthview.CalendarInfo.ActiveDay.Date
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim wv_Year As String
            wv_Year = UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            Dim l_String As Integer
            l_String = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(l_String + 1) & " - " & wv_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & wv_Year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Before an appointment is edited, its day becomes the active day, so lblDate and later month
    ''' navigation follow that appointment.
    ''' </summary>
    Private Sub UmvsMonthview_BeforeAppointmentEdit(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentEditEventArgs) Handles UmvsMonthview.BeforeAppointmentEdit
        Try
            UmvsMonthview.CalendarInfo.ActiveDay = e.Appointment.Day
            lblDate.Text = UmvsMonthview.CalendarInfo.ActiveDay.Date
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' First fills the labels from the active day, then overwrites them from the first selected
    ''' appointment. lblDate gets that appointment's date and the year comes from it, while the
    ''' month name still comes from the active day. With no appointment selected,
    ''' SelectedAppointments(0) throws, the empty Catch ignores it, and the labels keep the
    ''' active-day values.
    ''' </summary>
    Private Sub UmvsMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmvsMonthview.Click
        Try
            lblDate.Text = UmvsMonthview.CalendarInfo.ActiveDay.Date
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim wv_Year As String
            wv_Year = UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            Dim l_String As Integer
            l_String = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(l_String + 1) & " - " & wv_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & wv_Year
            wd_Date = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date
            lblMonth.Text = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString
            wv_Year = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year
            l_String = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(l_String + 1) & " - " & wv_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & wv_Year
            lblDate.Text = wd_Date
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UmvsMonthview_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmvsMonthview.DoubleClick
        Try
            ' Only editions 3, 4 and 6 react; any other value of lg_Edition does nothing.
            Select Case lg_Edition
                Case 3, 4, 6
                    ' One timesheet form is kept in objfrmTimeSheet. It is created once as an MDI
                    ' child of ow_Main, with the FromMonthView load type and LoadDailyTimesheet
                    ' set to 1, and later double-clicks only focus it.
                    If IsNothing(objfrmTimeSheet) Then
                        objfrmTimeSheet = New frmTimeSheet
                        objfrmTimeSheet.MdiParent = ow_Main
                        objfrmTimeSheet.LoadForm = frmTimeSheet.eLoadType.FromMonthView
                        objfrmTimeSheet.LoadDailyTimesheet = 1
                        objfrmTimeSheet.Show()
                    Else
                        objfrmTimeSheet.Focus()
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Moves back one month. The current day is read from uciMonthView, shifted by wv_Number months
    ''' and then pinned to day wv_Day, so the month-end clamping of AddMonths never matters. From
    ''' March 31, AddMonths(-1) gives February 28 or 29, and the result becomes February 1.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim wv_Number As Integer = -1
        Dim wv_Day As Integer = 1
        Try
            Dim wv_TempDate As DateTime = uciMonthView.ActiveDay.Date
            Dim wv_NewDate As DateTime = wv_TempDate.AddMonths(wv_Number)
            wv_NewDate = New DateTime(wv_NewDate.Year, wv_NewDate.Month, wv_Day)
            ' The target day is scrolled into view before GetDay makes it active, then wp_GetMonth
            ' rebuilds the labels from it.
            UmvsMonthview.ScrollDayIntoView(wv_NewDate, True)
            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(wv_NewDate, True)
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as btnPrev_Click with wv_Number = 1. From January 31, AddMonths(1) gives the end
    ''' of February, which becomes February 1.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim wv_Number As Integer = 1
        Dim wv_Day As Integer = 1
        Try
            Dim wv_TempDate As DateTime = uciMonthView.ActiveDay.Date
            Dim wv_NewDate As DateTime = wv_TempDate.AddMonths(wv_Number)
            wv_NewDate = New DateTime(wv_NewDate.Year, wv_NewDate.Month, wv_Day)
            UmvsMonthview.ScrollDayIntoView(wv_NewDate, True)
            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(wv_NewDate, True)
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the icon and the calendar limit, builds the table schema, then picks the query by
    ''' lg_Edition.
    ''' </summary>
    Private Sub frmMonthView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wp_DataRow As DataRow
        Dim wv_Date As DateTime
        Dim wp_Appearance As New Infragistics.Win.Appearance
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            UmvsMonthview.CalendarInfo.MaxDate = ("2015/12/31")
            Call wp_DataTable()
            Dim wv_Statement As String
            ' Edition 8 sums all detail hours per date and employee. Other editions also group by
            ' Task.tsIncludeInWrkHrs and keep only groups where it equals
            ' ClsValueParser.BooleanValue(True), so hours of tasks not counted as working hours
            ' are left out.
            Select Case lg_Edition
                Case 8

                    wv_Statement = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " & _
                    " FROM (Timesheet " & _
                    " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                    " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                    " GROUP BY Timesheet.tmDate, Timesheet.empID " & _
                    " HAVING Timesheet.empID = " & gl_EmpID & " "
                Case Else
                    wv_Statement = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " & _
                    " FROM (Timesheet " & _
                    " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                    " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                    " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID " & _
                    " HAVING Timesheet.empID = " & gl_EmpID & _
                    " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            End Select

            clsDataStore.Access.FillStatement(wv_Statement, odt_Date)
            ' A timesheet without detail rows still comes back through the LEFT JOIN, with a null
            ' sum; such rows are skipped and get no appointment.
            For Each wp_DataRow In odt_Date.Rows
                wv_Date = wp_DataRow.Item("TmDate")
                If IsDBNull(wp_DataRow("HoursWorked")) Then

                Else
                    ' Rounds to two places and stores the result back as text: 7.3333 becomes
                    ' "7.33" and the appointment reads "7.33 Hrs ". The last appointment in the
                    ' collection is then taken as the one just added and locked.
                    wp_DataRow("HoursWorked") = Math.Round(CDbl(wp_DataRow("HoursWorked")), 2)
                    UmvsMonthview.CalendarInfo.Appointments.Add(wv_Date, wp_DataRow("HoursWorked") & " Hrs ").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    UmvsMonthview.CalendarInfo.Appointments(UmvsMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
                End If

            Next
            wv_Statement = Nothing
            ' The month label is built as in wp_GetMonth, but the year here comes from
            ' DateTime.Now rather than from the active day.
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim wv_Year As Date = DateTime.Now()
            Dim wp_Year As String
            wp_Year = wv_Year.Year
            Dim l_String As Integer
            l_String = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(l_String + 1) & " - " & wp_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & wp_Year
            lblDate.Text = UmvsMonthview.CalendarInfo.ActiveDay.Date
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ' Releases the row reference whether or not loading failed.
            wp_DataRow = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Clears the shared objfrmMonthview reference when this form closes.
    ''' </summary>
    Private Sub frmMonthView_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try
            objfrmMonthview = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Hovering shows the orange arrow and leaving restores the green one; the next button does the
    ''' same with its right-hand images.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub
End Class
