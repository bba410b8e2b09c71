''' <summary>
''' Builds a tree of the employee in ObjectForm.gl_EmpID, the ad hoc projects linked to them with
''' each project's current and former members, and the ad hoc employees who report to them, then
''' shows a chosen person's daily worked hours as appointments on a month calendar. The Load handler
''' builds the tree and shapes the shared odt_Date table, which must exist before any fill.
''' Selecting a node whose Tag is numeric stores the employee ID, and the project ID when the parent
''' tag is "P" plus a number, then calls wp_Fill. wp_Fill queries summed hours into odt_Date and
''' turns each row into a locked, bold appointment. The month buttons and the project checkbox
''' change what is displayed: the buttons move the active day and relabel, and the checkbox reruns
''' the fill with or without the project filter.
''' </summary>
Public Class frmAdhocMonthView
    Implements ITransaction
    ''' <summary>
    ''' Employee ID from the last selected person node, placed directly into the hours query. It
    ''' stays 0 until a person node is picked.
    ''' </summary>
    Dim wl_EmpID As Long
    ''' <summary>
    ''' Project ID taken from the selected node's parent tag. It only affects the query while
    ''' chkShowProject is both visible and checked.
    ''' </summary>
    Dim wl_PMID As Long
    ''' <summary>
    ''' Set to True in the Load handler and not cleared here. The checkbox handler refills on a
    ''' check only once it is True.
    ''' </summary>
    Dim wb_Load As Boolean
    ''' <summary>
    ''' Shared result table: wp_DataTable creates it at load, and each wp_Fill clears and refills
    ''' it. If it is still Nothing, the Clear call in wp_Fill throws and the message box shows the
    ''' error.
    ''' </summary>
    Dim odt_Date As DataTable
    ''' <summary>
    ''' Passed to modLogin.gp_CheckModuleRights in wp_CheckRightsOnLoad and tested after that call.
    ''' </summary>
    Dim wb_Export As Boolean
#Region "  --- Interface's Function ---  "
    ''' <summary>
    ''' Has no body, so it returns the default value False.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements ITransaction.wf_Isvalid
    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
    ''' <summary>
    ''' Replaces every calendar appointment with one per date for wl_EmpID. No date range is
    ''' applied, so all months are loaded at once and month navigation needs no new query.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim dtValue As DataRow
        Dim dtAppointmentDate As DateTime
        Dim objappearance As New Infragistics.Win.Appearance
        Dim Sqlcode As String = ""
        Try
            ' Emptied first so rows from the previous selection do not reach the loop below.
            odt_Date.Clear()
            Me.UmvsMonthview.CalendarInfo.Appointments.Clear()
            ' Chooses the query. If the checkbox is hidden, the unfiltered query runs even when it
            ' is checked. Only a visible, checked box adds the PMID filter.
            If chkShowProject.Visible = False Or chkShowProject.Checked = False Then
                ' Groups by date and by tsIncludeInWrkHrs, and the HAVING keeps only the group
                ' matching ClsValueParser.BooleanValue(True). Hours from tasks with the other
                ' flag, or from detail rows with no matching Task (null flag), therefore drop out,
                ' leaving at most one row per date.
                Sqlcode = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " & _
                " FROM (Timesheet " & _
                " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID " & _
                " HAVING Timesheet.empID = " & wl_EmpID & "" & _
                " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            ElseIf chkShowProject.Checked = True Then
                ' Same shape with PMID added to the grouping and to HAVING, so only hours carrying
                ' the selected project's ID are summed.
                Sqlcode = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours) AS [HoursWorked], Timesheet.empID " & _
                " FROM (Timesheet " & _
                " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID,PMID " & _
                " HAVING Timesheet.empID = " & wl_EmpID & " AND PMID = " & wl_PMID & "" & _
                " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            End If
            ' Results land in the columns that wp_DataTable defined: TmDate, HoursWorked and
            ' EmpID.
            clsDataStore.Access.FillStatement(Sqlcode, odt_Date)
            For Each dtValue In odt_Date.Rows
                dtAppointmentDate = dtValue("TmDate")
                ' A date whose sum is null, for example when it has no detail rows, gets no
                ' appointment.
                If IsDBNull(dtValue("HoursWorked")) = True Then
                    Continue For
                Else
                    ' HoursWorked is a String column, so the rounded Double is written back as
                    ' text. A sum of 7.456 becomes "7.46", and the next line shows it as "7.46 Hrs
                    ' ".
                    dtValue("HoursWorked") = Math.Round(CDbl(dtValue("HoursWorked")), 2)
                    ' Add(date, subject) returns the new appointment, so its bold font is set in
                    ' the same statement.
                    Me.UmvsMonthview.CalendarInfo.Appointments.Add(dtAppointmentDate, dtValue("HoursWorked") & " Hrs ").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    ' The appointment just added is the last in the collection, so index Count - 1
                    ' reaches it to set Locked.
                    Me.UmvsMonthview.CalendarInfo.Appointments(Me.UmvsMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
                End If
            Next
            Sqlcode = Nothing
            Dim dblYear As String
            Dim dtMonth As Date
            Dim intHypen As Integer
            ' The final text is the abbreviated name of the active day's month, such as "Mar" for
            ' month 3, followed by a space and the year. The last assignment replaces the
            ' hyphen-based text built just before it.
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            dtMonth = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date
            dblYear = dtMonth.Year
            ' InStr is 1-based and returns 0 when no hyphen is found. Substring(intHypen + 1) then
            ' drops only the first character.
            intHypen = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(intHypen + 1) & " - " & dblYear
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & dblYear
        Catch ex As Exception
            ' On failure the form stays open, keeping whatever appointments were added before the
            ' error.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dtValue = Nothing
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region

#Region "   --- Main Form Events ---   "
    ''' <summary>
    ''' Order matters: the tree is built before odt_Date is created, and no fill runs until a node
    ''' is selected.
    ''' </summary>
    Private Sub frmAdhocMonthView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            wb_Load = True
            wp_CheckRightsOnLoad()

            wp_CreateTreeView()
            wp_DataTable()
            ' Nodes(0) is the user's node. If the employee query returned no row, this index
            ' throws and the Catch shows the message.
            Me.tvAdhocMonthView.Nodes(0).Expand()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' Placed after the Try block, so the cursor is restored even when an error was caught.
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub frmAdhocMonthView_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the form reference held in ObjectForm for this form.
            ObjectForm.objfrmAdhocMonthView = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Only person nodes carry numeric tags (a bare empID). The tags "Adh…", "ProjectTitle",
    ''' "EmployeeTitle" and "P…" are not numeric and take the relabel-only branch.
    ''' </summary>
    Private Sub tvwAdhocMonthView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvAdhocMonthView.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim strTreeText As String
        Dim vItem As Object
        Try
            If IsNumeric(e.Node.Tag) Then
                If e.Node.Tag.ToString.Length >= 1 Then
                    ' Drops the first character of the parent tag. "P12" gives "12", a numeric
                    ' project ID, so the checkbox is shown. "EmployeeTitle" gives "mployeeTitle",
                    ' which is not numeric, so ad hoc employees hide it.
                    vItem = e.Node.Parent.Tag.ToString.Substring(1)
                    If IsNumeric(vItem) Then
                        wl_PMID = CLng(vItem)
                        Me.chkShowProject.Visible = True
                    Else
                        Me.chkShowProject.Visible = False
                    End If
                End If
                Me.chkShowProject.Text = "Show selected project"
                ' Former members sit under an "Ex Employee" node, so the project name comes from
                ' one level higher.
                If e.Node.Parent.Text = "Ex Employee" Then
                    strTreeText = e.Node.Parent.Parent.Text
                Else
                    strTreeText = e.Node.Parent.Text
                End If
                Me.chkShowProject.Text = (Me.chkShowProject.Text & " : " & strTreeText)

                vItem = e.Node.Tag.ToString
                wl_EmpID = CLng(vItem)

                ' The checkbox visibility is set above before this call, because wp_Fill reads it
                ' to choose its query.
                Call wp_Fill()
            Else

                Dim dblYear As String
                Dim dtMonth As Date

                ' For a non-person node only the label changes; the previous person's appointments
                ' stay on the calendar.
                dtMonth = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date
                dblYear = dtMonth.Year

                Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & dblYear
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "   --- ToolBar Events ---   "
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Moves to the first day of the previous month. The day is read from uciMonthView and written
    ''' to UmvsMonthview's CalendarInfo.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Dim intMonth As Integer
        Dim intYear As Integer
        intMonth = -1
        intYear = 1
        Try
            Dim dtDate As Date
            dtDate = Me.uciMonthView.ActiveDay.Date
            dtDate = dtDate.AddMonths(intMonth)
            ' intYear is passed as the day argument of DateSerial. From the 31st of month 3,
            ' AddMonths(-1) gives the last day of month 2, and DateSerial turns it into day 1 of
            ' month 2. Month 1 rolls back to month 12 of the previous year.
            dtDate = DateSerial(dtDate.Year, dtDate.Month, intYear)
            Me.UmvsMonthview.ScrollDayIntoView(dtDate, True)
            Me.UmvsMonthview.CalendarInfo.ActiveDay = Me.UmvsMonthview.CalendarInfo.GetDay(dtDate, True)
            ' Only relabels; the appointments already cover every month.
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Mirrors btnPrev_Click with +1 month. Month 12 rolls over to day 1 of month 1 in the next
    ''' year.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim intMonth As Integer
        Dim intYear As Integer
        intMonth = 1
        intYear = 1
        Try
            Dim dtDate As Date
            dtDate = Me.uciMonthView.ActiveDay.Date
            dtDate = dtDate.AddMonths(intMonth)
            dtDate = DateSerial(dtDate.Year, dtDate.Month, intYear)
            Me.UmvsMonthview.ScrollDayIntoView(dtDate, True)
            Me.UmvsMonthview.CalendarInfo.ActiveDay = Me.UmvsMonthview.CalendarInfo.GetDay(dtDate, True)
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "   --- CheckBox Events ---   "
    ''' <summary>
    ''' Unchecking always refills without the project filter. Checking refills with it only after
    ''' the Load flag is set.
    ''' </summary>
    Private Sub chkShowProject_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowProject.CheckedChanged
        Try
            If Me.chkShowProject.Checked = True And wb_Load = True Then
                Call wp_Fill()
            ElseIf Me.chkShowProject.Checked = False Then
                Call wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "   --- MonthView Events ---   "
    ''' <summary>
    ''' The label ends as the active day's month name with the selected appointment's year. When no
    ''' appointment is selected, SelectedAppointments(0) throws and the first Catch discards it,
    ''' leaving the label from the active-day assignment.
    ''' </summary>
    Private Sub UmvsMonthview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmvsMonthview.Click
        Try
            Dim dblYear As String
            Dim intHypen As Integer
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            dblYear = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            intHypen = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(intHypen + 1) & " - " & dblYear
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & dblYear
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString
            dblYear = Me.UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year
            intHypen = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(intHypen + 1) & " - " & dblYear
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & dblYear
        Catch ex As Exception

        End Try
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "   --- Procedures ---   "
    ''' <summary>
    ''' AfterSelect depends on the tag scheme built here: root "Adh"+empID, section tags
    ''' "ProjectTitle" and "EmployeeTitle", project and project ex-member nodes "P"+pmID, and person
    ''' nodes holding the bare empID.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim dtExEmployeeProject As DataTable
        Dim dtEmployeeProject As DataTable
        Dim dtAdhocEmployee As DataTable
        Dim dtValue As DataRow
        Dim dtNoneGalbetia As DataRow
        Dim dtEmployeeProjectData As DataRow
        Dim Sqlcode As String
        Dim pntPrn As TreeNode

        Try
            Dim dtNone As DataTable
            ' Usually matches one row. Every row would add its own root with the same project and
            ' employee sections.
            Sqlcode = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
            dtNone = clsDataStore.Access.FillStatement(Sqlcode)

            For Each dtNoneGalbetia In dtNone.Rows()
                pntPrn = tvAdhocMonthView.Nodes.Add(dtNoneGalbetia("empName"))
                pntPrn.Tag = "Adh" & dtNoneGalbetia("empID")

                ' The ad hoc projects linked to the same employee become child nodes under "Adhoc
                ' Project".
                Sqlcode = "SELECT AdhocProjectEmployee.apeID,AdhocProjectEmployee.pmID,Project.PMName " & _
                      " FROM AdhocProjectEmployee " & _
                      " LEFT JOIN Project ON AdhocProjectEmployee.pmID = Project.pmID" & _
                      " WHERE AdhocProjectEmployee.empID = " & ObjectForm.gl_EmpID
                dtExEmployeeProject = clsDataStore.Access.FillStatement(Sqlcode)

                Dim pntPrnAll As TreeNode
                Dim pntPrnex As TreeNode
                Dim pntPrnProj As TreeNode
                Dim pntPrnEmp As TreeNode
                Dim pntPrnExEmp As TreeNode
                pntPrnAll = pntPrn.Nodes.Add("Adhoc Project")
                pntPrnAll.Tag = "ProjectTitle"
                For Each dtValue In dtExEmployeeProject.Rows()
                    pntPrnProj = pntPrnAll.Nodes.Add(dtValue("PMName"))
                    pntPrnProj.Text = dtValue("PMName")
                    pntPrnProj.Tag = "P" & dtValue("PMID")
                    ' All members of one project with their leave date. The two loops below split
                    ' this single result into current members (null leave date) and former ones.
                    Sqlcode = "SELECT EmployeeProject.epId, EmployeeProject.pmId, Employee.empName,Employee.empID,empLeaveDate FROM EmployeeProject INNER JOIN Employee ON EmployeeProject.empID = Employee.empID WHERE pmId=" & dtValue("pmId")

                    dtEmployeeProject = clsDataStore.Access.FillStatement(Sqlcode)
                    For Each dtEmployeeProjectData In dtEmployeeProject.Rows
                        If IsDBNull(dtEmployeeProjectData("empLeaveDate")) = True Then
                            ' The empID is used as the initial node text, and the next line
                            ' replaces it with the name.
                            pntPrnEmp = pntPrnProj.Nodes.Add(dtEmployeeProjectData("empID"))
                            pntPrnEmp.Text = dtEmployeeProjectData("empName")
                            pntPrnEmp.Tag = dtEmployeeProjectData("empID")
                        End If
                    Next

                    pntPrnex = New TreeNode
                    ' An "Ex Employee" node is added under every project, even when none has left.
                    pntPrnex = pntPrnProj.Nodes.Add("ExEmployee")
                    pntPrnex.Text = "Ex Employee"
                    ' It gets the same "P"+pmID tag as its project, so former members also resolve
                    ' to that project ID in AfterSelect.
                    pntPrnex.Tag = "P" & dtValue("PMID")
                    For Each dtEmployeeProjectData In dtEmployeeProject.Rows
                        If IsDBNull(dtEmployeeProjectData("empLeaveDate")) = False Then
                            pntPrnExEmp = pntPrnex.Nodes.Add(dtEmployeeProjectData("empID"))
                            pntPrnExEmp.Text = dtEmployeeProjectData("empName")
                            pntPrnExEmp.Tag = dtEmployeeProjectData("empID")
                        End If
                    Next
                Next

                Dim pntPrnAdhocEmp As TreeNode
                Dim pntPrnAdhoc As TreeNode
                pntPrnAdhocEmp = pntPrn.Nodes.Add("Adhoc Employee")
                pntPrnAdhocEmp.Tag = "EmployeeTitle"
                ' Employees whose AdhocEmployee row names gl_EmpID as reporting manager. They are
                ' split into current and former by leave date, as with project members.
                Sqlcode = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingmngr_EmpID, Employee.empName, AdhocEmployee.empID,empLeaveDate " & _
                " FROM Employee " & _
                " LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID " & _
                " WHERE AdhocEmployee.ateReportingMngr_EmpID = " & ObjectForm.gl_EmpID
                dtAdhocEmployee = clsDataStore.Access.FillStatement(Sqlcode)
                For Each dtEmployeeProjectData In dtAdhocEmployee.Rows()
                    If IsDBNull(dtEmployeeProjectData("empLeaveDate")) = True Then
                        pntPrnAdhoc = pntPrnAdhocEmp.Nodes.Add(dtEmployeeProjectData("empID"))
                        pntPrnAdhoc.Text = dtEmployeeProjectData("empName")
                        pntPrnAdhoc.Tag = dtEmployeeProjectData("empID")
                    End If
                Next

                Dim pntPrnexAdhoc As TreeNode
                Dim pntPrnAdhocLeft As TreeNode
                pntPrnexAdhoc = New TreeNode
                pntPrnexAdhoc = pntPrnAdhocEmp.Nodes.Add("ExEmployee")
                pntPrnexAdhoc.Text = "Ex Employee"
                ' Tagged "EmployeeTitle" rather than "P…", so former ad hoc employees produce no
                ' project ID and the checkbox stays hidden.
                pntPrnexAdhoc.Tag = "EmployeeTitle"
                For Each dtEmployeeProjectData In dtAdhocEmployee.Rows()
                    If IsDBNull(dtEmployeeProjectData("empLeaveDate")) = False Then
                        pntPrnAdhocLeft = pntPrnexAdhoc.Nodes.Add(dtEmployeeProjectData("empID"))
                        pntPrnAdhocLeft.Text = dtEmployeeProjectData("empName")
                        pntPrnAdhocLeft.Tag = dtEmployeeProjectData("empID")
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dtValue = Nothing
            dtEmployeeProjectData = Nothing
            dtNoneGalbetia = Nothing
            Sqlcode = Nothing
            dtExEmployeeProject = Nothing
            dtEmployeeProject = Nothing
            dtAdhocEmployee = Nothing
            pntPrn = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Shapes odt_Date to match the hours query. The auto-increment primary key numbers rows 1, 2,
    ''' 3… because the query supplies no key column.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Date = New DataTable

            odt_Date.Columns.Add.ColumnName = "TshStaticID"
            odt_Date.Columns("TshStaticID").DataType = GetType(Long)
            odt_Date.PrimaryKey = New DataColumn() {odt_Date.Columns("TshStaticID")}
            odt_Date.Columns("TshStaticID").AutoIncrement = True
            odt_Date.Columns("TshStaticID").AutoIncrementSeed = 1

            odt_Date.Columns.Add.ColumnName = "TmDate"
            odt_Date.Columns("TmDate").DataType = GetType(DateTime)

            odt_Date.Columns.Add.ColumnName = "HoursWorked"
            ' String rather than numeric, so wp_Fill can store the rounded hours as text. Unfilled
            ' rows default to "".
            odt_Date.Columns("HoursWorked").DataType = GetType(String)
            odt_Date.Columns("HoursWorked").DefaultValue = ""

            odt_Date.Columns.Add.ColumnName = "EmpID"
            odt_Date.Columns("EmpID").DataType = GetType(Long)

            odt_Date.Columns.Add.ColumnName = "IsDeleted"
            odt_Date.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_Date.Columns("IsDeleted").DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Relabels to the active day's abbreviated month name and year after navigation, using the
    ''' same steps as the end of wp_Fill.
    ''' </summary>
    Private Sub wp_GetMonth()
        Try
            Dim dblYear As String
            Dim intHypen As Integer
            Me.lblMonth.Text = Me.UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString
            dblYear = Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Year
            intHypen = InStr(1, Me.lblMonth.Text, "-")
            Me.lblMonth.Text = Me.lblMonth.Text.Substring(intHypen + 1) & " - " & dblYear
            Me.lblMonth.Text = MonthName(Me.UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & dblYear
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' When gl_ProfileID is -1, the rights check is skipped; otherwise module 25 is checked
            ' into wb_Export.
            If ObjectForm.gl_ProfileID = -1 Then
            Else
                modLogin.gp_CheckModuleRights(25, wb_Export)
                If wb_Export = False Then

                ElseIf wb_Export = True Then

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "   --- Hover ---   "
    ''' <summary>
    ''' Hovering switches to the orange left image, and MouseLeave below restores the green one.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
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
    ''' <summary>
    ''' Same orange-on-hover, green-on-leave swap for the next-month button.
    ''' </summary>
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
