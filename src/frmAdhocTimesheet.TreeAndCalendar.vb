' Handles day and month navigation on the calendar, builds the employee and project tree, and
' paints the month view to show timesheet days, holidays and leave. Day navigation moves the
' active day, updates the date labels, clears the day data and reruns the form's retrieval
' routines before restyling the grid. The painting routines work on one month and year for the
' employee in wl_EmpID, each changing per-date looks in UltraCalendarLook1: bold for dates with
' timesheet rows, dark orange for holidays and green for leave. Leave painting passes each request
' to wp_MkLvGreen through the shared field wl_ReqLeave, so that field must be set before every
' call. The overloads without parameters forward the form fields wi_Month and wl_Year.
Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Advances the month view's active day by one, shows it in the labels, clears the day data and
    ''' reruns the retrieval routines so the grid and day view show only the new day. The cursor is
    ''' restored after the Try block, so it returns to the arrow even when a step fails.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Me.Cursor = Cursors.WaitCursor
        Dim tmpDate As Date
        Try

            ' NextDay is performed first because the labels and every reload below read ActiveDay
            ' after it has moved.
            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextDay)
            ' The "dd" format gives a two-digit day, so day 5 shows as 05. MonthName with True
            ' gives the abbreviated month name, followed by the year.
            Me.lblDate.Text = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & Me.umvmMonth.CalendarInfo.ActiveDay.Date.Year
            tmpDate = Me.umvmMonth.CalendarInfo.ActiveDay.Date

            ' Clearing the day table and the day view's appointments before reloading keeps rows
            ' of the previous day from mixing with the new ones.
            odt_DayTable.Clear()

            tmpDate = Me.umvmMonth.CalendarInfo.ActiveDay.Date
            Me.udvDay.CalendarInfo.Appointments.Clear()

            ' The lookups run in a fixed order with wp_Retrieve among them, and wp_AddTableStyles
            ' runs last, once the data is in place.
            Call wp_GetTmID()
            Call wp_GetStatusID()
            Call wp_GetReqLeaveID()
            Call wp_GetHolID()
            Call wp_GetLeaveType()
            Call wp_Retrieve()
            Call wp_FillOTReason()
            Call wp_CountAtt()
            Call wp_GetStmID()
            Call wp_GetExpenseStatus()
            Call wp_ExpStsID()
            Call wp_GetOTReason()

            Call wp_AddTableStyles()
        Catch ex As Exception
            ' A failure stops the remaining steps and is only reported, while the labels may
            ' already show the new day.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    'Procedure to Tick Check Box
    Private Sub chkShowProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowProject.CheckedChanged
        Try
            ' Unchecking always reloads and restyles the grid. Checking does so only when wb_Load
            ' is True, so a check made while wb_Load is False leaves the grid as it is.
            If Me.chkShowProject.Checked = False Then

                Call wp_Retrieve()
                Call wp_AddTableStyles()
            ElseIf Me.chkShowProject.Checked = True And wb_Load = True Then

                Call wp_Retrieve()
                Call wp_AddTableStyles()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Only scrolls the month view back one month. The active day and the loaded data are not
    ''' touched here.
    ''' </summary>
    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.ScrollToPreviousMonth)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only scrolls the month view forward one month, mirroring the previous-month button.
    ''' </summary>
    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.ScrollToNextMonth)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the tree for gl_EmpID with two branches, Adhoc Project and Adhoc Employee. In each
    ''' branch, current people and leavers are split by whether empLeaveDate is null. Node tags tell
    ''' node kinds apart: "Ahc" plus empID for the root, "P" plus pmID for projects, and the bare
    ''' empID for people.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim ldt_TmList As DataTable
        Dim ldt_EmpList As DataTable
        Dim ldt_PPList As DataTable
        Dim ldt_PList As DataTable
        Dim lrowList As DataRow
        Dim lrowPPList As DataRow
        Dim lrowPList As DataRow
        Dim ls_SQL As String
        Dim lns_Node As TreeNode
        Dim lns_ChildNode As TreeNode
        Dim lns_ChildNodeHead As TreeNode
        Dim lns_ExPnode As TreeNode
        Dim lns_ExNode As TreeNode
        Dim lns_ExNodeStrip As TreeNode
        Dim lns_ExPNodeStrip As TreeNode

        Try

            ' gl_EmpID is joined into the SQL as a number. The tree is not cleared first, so
            ' calling this twice adds the roots again.
            ls_SQL = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID
            ldt_TmList = clsDataStore.Access.FillStatement(ls_SQL)
            For Each lrowList In ldt_TmList.Rows

                lns_Node = tvAdhocTimesheet.Nodes.Add(lrowList.Item("empName"))
                lns_Node.Tag = "Ahc" & lrowList.Item("empID")

                ' Projects come from AdhocProjectEmployee rows for gl_EmpID. Each one goes under
                ' the "Adhoc Project" header, which has the tag "ProjectTitle".
                ls_SQL = "SELECT AdhocProjectEmployee.apeID,AdhocProjectEmployee.pmID,Project.PMName " & _
                " FROM AdhocProjectEmployee " & _
                " LEFT JOIN Project ON AdhocProjectEmployee.pmID = Project.pmID " & _
                " WHERE AdhocProjectEmployee.empID = " & gl_EmpID

                ldt_PList = clsDataStore.Access.FillStatement(ls_SQL)
                lns_ChildNodeHead = lns_Node.Nodes.Add("Adhoc Project")
                lns_ChildNodeHead.Tag = "ProjectTitle"

                For Each lrowPList In ldt_PList.Rows
                    lns_ChildNode = lns_ChildNodeHead.Nodes.Add(lrowPList.Item("PMName"))
                    lns_ChildNode.Text = lrowPList.Item("PMName")
                    lns_ChildNode.Tag = "P" & lrowPList.Item("pmID")


                    ' Members are read once, ordered by name, and then walked twice: first those
                    ' with no leave date go directly under the project, then those with one go
                    ' under an Ex Employee node.
                    ls_SQL = "SELECT EmployeeProject.epId, EmployeeProject.pmId, Employee.empName,Employee.empID,empLeaveDate " & _
                    "FROM EmployeeProject " & _
                    " INNER JOIN Employee ON EmployeeProject.empID = Employee.empID" & _
                    " WHERE pmId = " & lrowPList.Item("pmId") & "" & _
                    " ORDER BY Employee.empName "

                    ldt_PPList = clsDataStore.Access.FillStatement(ls_SQL)


                    For Each lrowPPList In ldt_PPList.Rows
                        If IsDBNull(lrowPPList.Item("empLeaveDate")) Then
                            ' The node is added with the empID as its text and then renamed to the
                            ' employee's name. Its Tag holds the bare empID with no prefix.
                            lns_ExPnode = lns_ChildNode.Nodes.Add(lrowPPList!empID)
                            lns_ExPnode.Text = lrowPPList!empName
                            lns_ExPnode.Tag = lrowPPList!empID
                        End If

                    Next
                    ' The Ex Employee node is added even when no member has left. It carries the
                    ' same "P" tag as its project.
                    lns_ExPNodeStrip = New TreeNode
                    lns_ExPNodeStrip = lns_ChildNode.Nodes.Add("ExEmployee")
                    lns_ExPNodeStrip.Text = ("Ex Employee")
                    lns_ExPNodeStrip.Tag = "P" & lrowPList!PMID

                    For Each lrowPPList In ldt_PPList.Rows
                        If IsDBNull(lrowPPList.Item("empLeaveDate")) = False Then
                            lns_ExNodeStrip = lns_ExPNodeStrip.Nodes.Add(lrowPPList!empID)
                            lns_ExNodeStrip.Text = lrowPPList!empName
                            lns_ExNodeStrip.Tag = lrowPPList!empID
                        End If
                    Next
                Next
                lns_ChildNodeHead = lns_Node.Nodes.Add("Adhoc Employee")
                lns_ChildNodeHead.Tag = "AdhocEmployee"

                ' Because the WHERE clause tests an AdhocEmployee column, only employees whose
                ' AdhocEmployee row names gl_EmpID as reporting manager are returned, despite the
                ' LEFT JOIN.
                ls_SQL = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingmngr_EmpID, Employee.empName, AdhocEmployee.empID,empLeaveDate " & _
                " FROM Employee " & _
                " LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID " & _
                " WHERE AdhocEmployee.ateReportingMngr_EmpID = " & gl_EmpID & " ORDER BY Employee.empName"

                ldt_EmpList = clsDataStore.Access.FillStatement(ls_SQL)

                For Each lrowPPList In ldt_EmpList.Rows
                    If IsDBNull(lrowPPList.Item("empLeaveDate")) Then
                        lns_ChildNode = lns_ChildNodeHead.Nodes.Add(lrowPPList!empID)
                        lns_ChildNode.Text = lrowPPList!empName
                        lns_ChildNode.Tag = lrowPPList.Item("empID")
                    End If
                Next
                ' As with projects, leavers go under an Ex Employee node, which is tagged
                ' "AdhocEmployee" like its header.
                Dim lns_ExNodeStrip001 As New TreeNode

                lns_ExNodeStrip001 = lns_ChildNodeHead.Nodes.Add("ExEmployee")
                lns_ExNodeStrip001.Text = ("Ex Employee")
                lns_ExNodeStrip001.Tag = "AdhocEmployee"
                For Each lrowPPList In ldt_EmpList.Rows
                    If IsDBNull(lrowPPList.Item("empLeaveDate")) = False Then
                        lns_ExNode = lns_ExNodeStrip001.Nodes.Add(lrowPPList!empID)
                        lns_ExNode.Text = lrowPPList!empName
                        lns_ExNode.Tag = lrowPPList.Item("empID")

                    End If
                Next
            Next
        Catch ex As Exception
            ' A failed query ends the build at that point and leaves the nodes already added in
            ' the tree.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lrowPList = Nothing
            lrowPPList = Nothing
            lrowList = Nothing
            ls_SQL = Nothing
            ldt_PList = Nothing
            ldt_PPList = Nothing
            ldt_EmpList = Nothing
            lns_Node = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Bolds each date in the given month and year on which wl_EmpID has timesheet rows. Group By
    ''' returns each date once even when several rows share it.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)
        Dim ldt_TableList As New DataTable
        Dim ls_SQL As String
        Dim lrowtmDate As DataRow
        Dim ldtm As DateTime

        Try

            ls_SQL = " SELECT TmDate From TimeSheet " & _
            " WHERE Month(TmDate)=" & Mnth & " AND empID=" & wl_EmpID & " AND Year(TmDate)=" & year & "" & _
            " Group By TmDate"

            clsDataStore.Access.FillStatement(ls_SQL, ldt_TableList)

            For Each lrowtmDate In ldt_TableList.Rows
                ' Each matching date is bolded through its own day look, so only that date in
                ' that year is affected.
                ldtm = CDate(lrowtmDate!TmDate)
                Me.UltraCalendarLook1.GetDayLook(ldtm, True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            Next

            ' The days-of-year look is reset only when the month has no timesheet dates. When
            ' dates exist, nothing is cleared before the bolding above.
            If ldt_TableList.Rows.Count = 0 Then

                Me.umvmMonth.CalendarLook.DaysOfYearLook.Reset()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lrowtmDate = Nothing


        End Try
    End Sub

    ''' <summary>
    ''' Colours holiday dates dark orange for wl_EmpID, reaching them through the employee's hlID:
    ''' HolidayList joins Holiday, which joins Employee. Rows are filtered by month number and
    ''' employee only.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Long)

        Dim ls_SQL As String
        Dim ldt_Holiday As New DataTable
        Dim lrowHoliday As DataRow

        Try

            ls_SQL = "SELECT hllDate FROM (HolidayList " & _
            " LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID) LEFT JOIN Employee ON Holiday.hlID = Employee.hlID " & _
            " WHERE MONTH(hllDate) = " & Mnth & " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Holiday)
            For Each lrowHoliday In ldt_Holiday.Rows

                UltraCalendarLook1.GetDayLook(CDate(lrowHoliday!HllDate), True).Appearance.ForeColor = Color.DarkOrange

            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Marks leave in green in two ways. First it takes requests with rlStatus_syscID 6 that overlap
    ''' the month. Then it takes timesheet days that carry a lvID.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Long)

        Dim ls_SQL As String

        Dim ldt_Leave As New DataTable
        Dim ldt_ActiveLeave As New DataTable

        Dim lrowLeave As DataRow
        Dim lrowAtive As DataRow

        Try

            ' Months are compared as year*12+month so that requests spanning a year end still
            ' match. For example, from month 11 of year Y to month 2 of Y+1 gives keys Y*12+11 and
            ' Y*12+14, and month 1 of Y+1 gives Y*12+13, which lies between them.
            ls_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave " & _
            " WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & _
            " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & _
            " AND rlStatus_syscID = " & 6 & " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Leave)
            For Each lrowLeave In ldt_Leave.Rows

                ' wp_MkLvGreen reads the request ID from wl_ReqLeave, so the field is set just
                ' before each call.
                wl_ReqLeave = lrowLeave.Item("rlID")
                wp_MkLvGreen()

            Next

            ' Timesheet days that carry a lvID are coloured green but not bolded, unlike the days
            ' marked from requests.
            ls_SQL = "SELECT Tmdate FROM Timesheet " & _
            " WHERE MONTH(tmDate) = " & Mnth & " AND YEAR(Tmdate) = " & year & " AND lvID IS NOT NULL" & _
            " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, ldt_ActiveLeave)

            For Each lrowAtive In ldt_ActiveLeave.Rows

                UltraCalendarLook1.GetDayLook(CDate(lrowAtive("Tmdate")), True).Appearance.ForeColor = Color.Green

            Next

            ' Called after the loop, which has left wl_ReqLeave holding the last request's ID.
            Call wp_GetReqLeaveID()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Colours and bolds every day of the request in wl_ReqLeave by expanding its date range into
    ''' rows of odt_LeaveDate. This includes days outside the month being shown.
    ''' </summary>
    Private Sub wp_MkLvGreen()

        Dim ls_SQL As String
        Dim ldt_StarDate As Date
        Dim lrowActive As DataRow
        Dim ll_SeqNo As Integer
        Dim lrowSeqNo As DataRow

        Try

            ' The SQL for the day difference is built by ClsFieldParser.datediffformat, and the
            ' result is stored in the form field wl_NoOfDays.
            ls_SQL = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & _
            " FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            wl_NoOfDays = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' A request whose to date is before its from date gives a negative count and is skipped here.
            If wl_NoOfDays < 0 Then
                Exit Sub
            End If
            ' Adding one makes the range inclusive. For example, day 10 to day 12 differs by 2,
            ' which gives 3 days at offsets 0, 1 and 2.
            wl_NoOfDays = wl_NoOfDays + 1

            'Get StartDate

            ls_SQL = "SELECT rlFromDate FROM RequestLeave " & _
            "WHERE rlID = " & wl_ReqLeave
            ldt_StarDate = CDate(clsDataStore.Access.GetSingleValue(ls_SQL))

            ' odt_LeaveDate is replaced on each call, so it holds only the dates of the latest
            ' request.
            odt_LeaveDate = New DataTable
            odt_LeaveDate.Columns.Add.ColumnName = "Date"
            odt_LeaveDate.Columns.Item("Date").DataType = GetType(System.DateTime)
            For ll_SeqNo = 0 To wl_NoOfDays - 1
                lrowSeqNo = odt_LeaveDate.NewRow
                lrowSeqNo!Date = ldt_StarDate.AddDays(ll_SeqNo)
                odt_LeaveDate.Rows.Add(lrowSeqNo)
            Next

            If odt_LeaveDate.Rows.Count > 0 Then
                For Each lrowActive In odt_LeaveDate.Rows

                    UltraCalendarLook1.GetDayLook(CDate(lrowActive!Date), True).Appearance.ForeColor = Color.Green
                    UltraCalendarLook1.GetDayLook(CDate(lrowActive!Date), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Forwards the form fields wi_Month and wl_Year to wp_ActiveTable and reports any failure in a
    ''' message box.
    ''' </summary>
    Private Sub wp_ActiveAppointment()

        Dim li_Month As Integer
        Dim ll_Year As Long

        Try
            ll_Year = Today.Year
            li_Month = Today.Month
            wp_ActiveTable(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Forwards wi_Month and wl_Year to the holiday overload that takes a month and year.
    ''' </summary>
    Private Sub wp_ActiveHoliday()
        Dim li_Month As Integer
        Dim ll_Year As Long
        Try
            ll_Year = Today.Year
            li_Month = Today.Month
            wp_ActiveHoliday(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Forwards wi_Month and wl_Year to the leave overload that takes a month and year, which also
    ''' calls wp_MkLvGreen for each request.
    ''' </summary>
    Private Sub wp_ActiveLeave()
        Dim li_Month As Integer
        Dim ll_Year As Long

        Try
            ll_Year = Today.Year
            li_Month = Today.Month
            wp_ActiveLeave(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
