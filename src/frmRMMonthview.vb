' Shows, as a month calendar, the hours that employees reporting to gl_EmpID booked on tasks that
' count toward working hours, with one locked bold appointment per day. Loading checks rights,
' builds the employee tree and creates the odt_Date schema, in that order. Selecting a tree node
' with a numeric tag stores its ID in wl_EmpID and calls wp_Fill, which clears and rebuilds both
' odt_Date and the calendar appointments. The Prev and Next buttons move the active day to the
' first of the neighbouring month, and wp_GetMonth relabels lblMonth to match.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid

Public Class frmRMMonthview
    Implements IMaster

    ''' <summary>
    ''' wl_EmpID holds the employee whose hours are shown; only tree selection sets it.
    ''' </summary>
    Private wl_EmpID, wl_PMID As Long
    ''' <summary>
    ''' Stays Nothing until wp_DataTable runs during load; wp_Fill clears it and reloads it on every
    ''' call.
    ''' </summary>
    Private odt_Date As DataTable
    ''' <summary>
    ''' Handed to gp_CheckModuleRights during load.
    ''' </summary>
    Private wb_Export As Boolean
#Region "IMaster Commands"

    ''' <summary>
    ''' Of the IMaster members, only wp_Fill has a body here, so wf_Isvalid returns the default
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

    ''' <summary>
    ''' Rebuilds the calendar for wl_EmpID: it queries the daily hour totals, adds one appointment
    ''' per day that has a non-null sum, then resets lblMonth.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ord As DataRow
        Dim odtmDate As Date
        Dim AppearanceHoliday As New Infragistics.Win.Appearance
        Dim ls_Sql As String = ""
        Try
            ' Clearing both stores first keeps the previous employee's appointments from staying
            ' on screen.
            odt_Date.Clear()
            Me.UmvsMonthview.CalendarInfo.Appointments.Clear()
            ' Left joins give one summed row per date and task flag. The HAVING clause keeps only
            ' this employee's rows whose task counts toward working hours, so dates with no detail
            ' rows drop out because their flag is null. The ID is concatenated as a number.
            ls_Sql = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " & _
                    " FROM (Timesheet " & _
                    " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                    " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                    " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID " & _
            " HAVING Timesheet.empID = " & wl_EmpID & " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            clsDataStore.Access.FillStatement(ls_Sql, odt_Date)
            For Each ord In odt_Date.Rows
                odtmDate = ord("TmDate")
                ' A date whose joined details carry no hours yields a null sum and gets no
                ' appointment.
                If IsDBNull(ord("HoursWorked")) Then
                    Continue For
                Else
                    ' HoursWorked is a string column, so the rounded value is stored back as text,
                    ' for example 7.456 becomes "7.46". Math.Round uses banker's rounding by
                    ' default, so 2.125 becomes 2.12.
                    ord("HoursWorked") = Math.Round(CDbl(ord("HoursWorked")), 2)
                    ' Subject text is the hours plus " Hrs ", for example "7.46 Hrs ", placed on
                    ' that date.
                    Me.UmvsMonthview.CalendarInfo.Appointments.Add(odtmDate, ord("HoursWorked") & " Hrs ").Appearance.FontData.Bold = DefaultableBoolean.True
                    ' The appointment just added is the last one in the collection; locking it
                    ' stops the user from editing the total.
                    Me.UmvsMonthview.CalendarInfo.Appointments(Me.UmvsMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
                End If
            Next
            ls_Sql = Nothing

            ' Each assignment below overwrites the last, so the label ends as the abbreviated
            ' month name for the current culture plus the active day's year.
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim ldtm As Date = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date
            Dim li_Year As String = ldtm.Year
            Dim li_Index As Integer = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(li_Index + 1) & " - " & li_Year
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & li_Year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ord = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

    Private Sub frmRMMonthview_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the global reference so it no longer points at the closed form.
            objfrmRMMonthview = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: wp_DataTable must run before any selection calls wp_Fill, because wp_Fill
    ''' clears odt_Date.
    ''' </summary>
    Private Sub frmRMMonthview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_DataTable()
            Me.tvRMMonthview.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tvRMMonthview_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvRMMonthview.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The root's tag is 0, which is numeric, so selecting the root queries employee 0; the
            ' "Ex Employee" node has no tag.
            If IsNumeric(e.Node.Tag) Then
                wl_EmpID = CLng(e.Node.Tag)
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the active day from uciMonthView and steps back one month. AddMonths clamps the day,
    ''' for example March 31 gives the last day of February, and the date is then forced to day 1.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Dim li_Count As Integer = -1
        Dim li_Day As Integer = 1
        Try
            Dim Mydate As Date
            Dim odtm_Date As Date = Me.uciMonthView.ActiveDay.Date
            Mydate = odtm_Date.AddMonths(li_Count)
            Mydate = New Date(Mydate.Year, Mydate.Month, li_Day)

            ' Scrolls first, then sets the active day, so that wp_GetMonth reads the new month.
            Me.UmvsMonthview.ScrollDayIntoView(Mydate, True)
            Me.UmvsMonthview.CalendarInfo.ActiveDay = Me.UmvsMonthview.CalendarInfo.GetDay(Mydate, True)
            Me.wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same steps as btnPrev_Click with +1 month, for example January 31 gives the last day of
    ''' February and then February 1.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim li_Count As Integer = 1
        Dim li_Day As Integer = 1
        Try
            Dim Mydate As Date
            Dim odtm_Date As Date = Me.uciMonthView.ActiveDay.Date
            Mydate = odtm_Date.AddMonths(li_Count)
            Mydate = New Date(Mydate.Year, Mydate.Month, li_Day)

            Me.UmvsMonthview.ScrollDayIntoView(Mydate, True)
            Me.UmvsMonthview.CalendarInfo.ActiveDay = Me.UmvsMonthview.CalendarInfo.GetDay(Mydate, True)
            Me.wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The last two steps take the year from the first selected appointment's day. With nothing
    ''' selected, SelectedAppointments(0) throws, the empty Catch swallows it, and the label keeps
    ''' the active day's month and year set just before.
    ''' </summary>
    Private Sub UmvsMonthview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmvsMonthview.Click
        Try
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim li_Year As String = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            Dim li_Index As Integer = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(li_Index + 1) & " - " & li_Year
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & li_Year
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString
            li_Year = Me.UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year
            li_Index = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(li_Index + 1) & " - " & li_Year
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & li_Year
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds two groups: current reports under the root and departed ones under "Ex Employee",
    ''' each sorted by name.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim ldt_Employee As New DataTable
        Dim ln_PM, ln_Em, ln_Name As TreeNode
        Try
            ' Tag 0 marks the root as selectable by AfterSelect.
            ln_PM = Me.tvRMMonthview.Nodes.Add("Reporting Manager View") : ln_PM.Tag = 0
            ln_Em = New TreeNode
            ' The key is "ExEmployee" and the shown text is "Ex Employee"; this node gets no tag.
            ln_Em = Me.tvRMMonthview.Nodes.Add("ExEmployee") : ln_Em.Text = "Ex Employee"
            Dim ls_Query As String = "SELECT empID,empName,empLeaveDate FROM Employee " &
                                        " WHERE empReportingMngr_empID = " & gl_EmpID & " ORDER BY empName "
            ldt_Employee = clsDataStore.Access.FillStatement(ls_Query)
            For Each odr As DataRow In ldt_Employee.Rows
                ' A null leave date means still employed. Each node's Tag holds empID, which
                ' AfterSelect parses into wl_EmpID.
                If IsDBNull(odr("empLeaveDate")) Then
                    ln_Name = ln_PM.Nodes.Add(odr("empID")) : ln_Name.Text = odr("empName") : ln_Name.Tag = odr("empID")
                Else
                    ln_Name = ln_Em.Nodes.Add(odr("empID")) : ln_Name.Text = odr("empName") : ln_Name.Tag = odr("empID")
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Defines the in-memory table that wp_Fill loads query rows into.
    ''' </summary>
    Private Sub wp_DataTable()
        Dim lo_tshid, lo_dtm, lo_hours, lo_empid, lo_isdel As DataColumn
        Try
            odt_Date = New DataTable
            With odt_Date
                ' Surrogate key auto-increments from 1, so the loaded rows need no key of their
                ' own.
                lo_tshid = .Columns.Add() : lo_tshid.ColumnName = "TshStaticID"
                lo_tshid.DataType = GetType(Int64) : .PrimaryKey = New DataColumn() {.Columns.Item("TshStaticID")}
                lo_tshid.AutoIncrement = True : lo_tshid.AutoIncrementSeed = 1
                lo_dtm = .Columns.Add() : lo_dtm.ColumnName = "TmDate" : lo_dtm.DataType = GetType(Date)
                ' Hours are kept as text, defaulting to "", which is why wp_Fill writes the
                ' rounded value back as a string.
                lo_hours = .Columns.Add() : lo_hours.ColumnName = "HoursWorked" : lo_hours.DataType = GetType(String) : lo_hours.DefaultValue = ""
                lo_empid = .Columns.Add() : lo_empid.ColumnName = "EmpID" : lo_empid.DataType = GetType(Int64)
                lo_isdel = .Columns.Add() : lo_isdel.ColumnName = "IsDeleted" : lo_isdel.DataType = GetType(Boolean) : lo_isdel.DefaultValue = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets lblMonth from CalendarInfo.ActiveDay; Prev and Next call it after changing the active
    ''' day.
    ''' </summary>
    Private Sub wp_GetMonth()
        Try
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            Dim li_Year As String = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            Dim li_Index As Integer = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(li_Index + 1) & " - " & li_Year
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & li_Year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Rights for module 42 are checked only when gl_ProfileID is not -1.
            If gl_ProfileID <> -1 Then
                gp_CheckModuleRights(42, wb_Export)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Hover shows the orange arrow and leave restores the green one; btnNext uses the same pair of
    ''' handlers with the right-pointing images.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            Me.btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            Me.btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            Me.btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            Me.btnNext.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
