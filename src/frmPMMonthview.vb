' Shows, for a chosen employee, the hours booked on each day as locked, bold appointments on an
' Infragistics month calendar. On load the form builds a tree of the signed-in user's projects
' with their current and former employees, and creates the in-memory table that holds the day
' totals. Selecting an employee node stores that employee's ID, and the project ID taken from the
' parent node's tag, in fields and then calls wp_Fill, which queries the database, rounds the
' totals and repaints the calendar. The previous and next buttons move the active day to the first
' of the adjacent month and refresh the month label. The show-project checkbox re-runs wp_Fill
' with the stored IDs.
Option Explicit On
Public Class frmPMMonthview
    Implements IMaster
    ''' <summary>
    ''' Set from the Tag of the selected employee node and placed in the HAVING filter of both
    ''' queries in wp_Fill.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Parsed from the parent node's tag, so "P12" gives 12. It only filters the query when
    ''' chkShowProject is checked.
    ''' </summary>
    Private wl_PMID As Long
    ''' <summary>
    ''' Set to True in Load and read by chkShowProject_CheckedChanged before it refills on a check.
    ''' </summary>
    Private wb_Load As Boolean
    ''' <summary>
    ''' Created by wp_DataTable and refilled by every wp_Fill. It must exist before wp_Fill runs, or
    ''' Clear throws and the error is shown in a message box.
    ''' </summary>
    Private odt_Date As Data.DataTable
    Private wb_Export As Boolean

    ''' <summary>
    ''' Rebuilds the calendar from scratch for wl_EmpID and, when the checkbox is set, for wl_PMID
    ''' as well.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim dr As Data.DataRow
        Dim wdt_Date As Date
        Dim wApp As New Infragistics.Win.Appearance
        Dim ws_SQLStmtDy As String = ""

        Try
            ' Both the table and the appointments are cleared first, so selecting the same
            ' employee twice does not stack duplicate day entries.
            odt_Date.Clear()
            UmvsMonthview.CalendarInfo.Appointments.Clear()

            ' Sums hours per day for the employee. tsIncludeInWrkHrs is in the GROUP BY so that
            ' HAVING can keep only rows where the task counts toward working hours. A timesheet
            ' with no detail rows has a null flag and drops out.
            If chkShowProject.Checked = False Then
                ws_SQLStmtDy = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours)" & _
                                 " AS [HoursWorked], Timesheet.empID " & _
                                 " FROM (Timesheet " & _
                                 " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                                 " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                                 " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID " & _
                                 " HAVING Timesheet.empID = " & wl_EmpID & "" & _
                                 " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            ElseIf chkShowProject.Checked = True Then
                ' Same daily totals, but PMID is also grouped and filtered, so only hours on the
                ' selected project are counted.
                ws_SQLStmtDy = "SELECT Timesheet.tmDate, Sum(TimeSheetDetail.tmdNoOfHours)" & _
                                 " AS [HoursWorked], Timesheet.empID " & _
                                 " FROM (Timesheet " & _
                                 " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
                                 " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID " & _
                                 " GROUP BY Timesheet.tmDate, Task.tsIncludeInWrkHrs, Timesheet.empID,PMID " & _
                                 " HAVING Timesheet.empID = " & wl_EmpID & _
                                 " AND PMID = " & wl_PMID & "" & _
                                 " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True)
            End If
            ' The query's column names (tmDate, HoursWorked, empID) match the columns that
            ' wp_DataTable created.
            clsDataStore.Access.FillStatement(ws_SQLStmtDy, odt_Date)
            For Each dr In odt_Date.Rows
                wdt_Date = CType(dr.Item("TmDate"), Date)
                ' A null sum produces no appointment, so days without countable hours stay blank.
                If IsDBNull(dr.Item("HoursWorked")) Then
                Else
                    ' Rounds to two places and writes the result back as text, because HoursWorked
                    ' is a String column. For example 7.3333 becomes 7.33 and the caption reads
                    ' "7.33 Hrs ".
                    dr.Item("HoursWorked") = Math.Round(CType(dr.Item("HoursWorked"), Double), 2)
                    UmvsMonthview.CalendarInfo.Appointments.Add(wdt_Date, dr.Item("HoursWorked") & " Hrs ").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    ' Add appends to the end of the collection, so Count - 1 is the appointment
                    ' just created. Locking it keeps the user from editing or moving the total.
                    UmvsMonthview.CalendarInfo.Appointments(UmvsMonthview.CalendarInfo.Appointments.Count - 1).Locked = True
                End If
            Next


            ws_SQLStmtDy = Nothing
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString

            Dim wdt_CurrDate As Date = UmvsMonthview.CalendarInfo.ActiveDay.Date
            Dim ws_Year As String = wdt_CurrDate.Year.ToString
            Dim wins As Integer = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wins + 1) & " - " & ws_Year
            ' The label ends up as the abbreviated month of the active day plus the year of the
            ' active day.
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & ws_Year

        Catch ex As Exception
            ' An exception stops the loop, so the calendar can be left holding only the days added
            ' before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dr = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Clears the shared reference held in ObjectForm so that it no longer points at this closed
    ''' form.
    ''' </summary>
    Private Sub frmPMMonthview_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjectForm.objfrmPMMonthview = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region "Form"
    ''' <summary>
    ''' wb_Load is set first and the tree is built before odt_Date exists. Adding nodes does not
    ''' raise AfterSelect, so wp_Fill cannot run before wp_DataTable.
    ''' </summary>
    Private Sub frmPMMonthview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            wb_Load = True  'this variable put the value of True to denote that data was loaded

            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_DataTable()

            ' The root node is the first node wp_CreateTreeView adds. Expanding it shows the
            ' project nodes.
            tvPMMonthview.Nodes(0).Expand()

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

#End Region

#Region "Events"
    ''' <summary>
    ''' Node tags follow a scheme: the root is "PMV", project and Ex Employee nodes are "P" plus the
    ''' PMID, and employee nodes carry the numeric empID. IsNumeric therefore picks out employee
    ''' nodes only.
    ''' </summary>
    Private Sub tvPMMonthview_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPMMonthview.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            'select pmid
            Dim objpmid As Object
            Dim wsProjectName As String
            Dim wsYear As String

            'check if user clicks on an employee
            'if yes then find out the pmid
            If IsNumeric(e.Node.Tag) = True Then

                ' An employee's parent is either a project node or an Ex Employee node, and both
                ' are tagged "P" plus the PMID. Substring(1) strips the P, so "P7" becomes 7.
                If e.Node.Tag.ToString.Length >= 1 Then

                    'check if user has clicked on employee
                    objpmid = e.Node.Parent.Tag.ToString.Substring(1)
                    wl_PMID = CType(objpmid, Long)

                    chkShowProject.Text = "Show selected project"
                    'if employees is in ex employees node then go up one level
                    If e.Node.Parent.Text = "Ex Employee" Then
                        wsProjectName = e.Node.Parent.Parent.Text
                    Else
                        wsProjectName = e.Node.Parent.Text
                    End If
                    chkShowProject.Text = chkShowProject.Text & " : " & wsProjectName
                End If

                'empid
                objpmid = e.Node.Tag
                wl_EmpID = CType(objpmid, Long)
                ' wp_Fill reads both fields set above, so they must be assigned before this call.
                wp_Fill()
                'check if user clicked on year
            Else
                ' The root, project and Ex Employee nodes only refresh the month label from the
                ' calendar's active day.
                Dim wdt_CurrDate As Date = UmvsMonthview.CalendarInfo.ActiveDay.Date
                wsYear = wdt_CurrDate.Year.ToString
                lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & wsYear

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub chkShowProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowProject.CheckedChanged
        Try
            ' Unchecking always refills. Checking refills only after Load has set wb_Load.
            If chkShowProject.Checked = True And wb_Load = True Then
                wp_Fill()
            ElseIf chkShowProject.Checked = False Then
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Steps back one month and pins the day to 1. For example, 31 March becomes the last day of
    ''' February through AddMonths, then the 1st of February. Pinning avoids the month-end clamping
    ''' that AddMonths applies.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wi_Month As Integer = -1
        Dim wi_Day As Integer = 1
        Try

            Dim wdt_CurrentDate As Date = uciMonthView.ActiveDay.Date

            Dim wdt_NewDate As Date = wdt_CurrentDate.AddMonths(wi_Month)
            wdt_NewDate = New Date(wdt_NewDate.Year, wdt_NewDate.Month, wi_Day)

            ' Scrolls the new date into view and then makes it the active day, so that wp_GetMonth
            ' reads the new month.
            UmvsMonthview.ScrollDayIntoView(wdt_NewDate, True)

            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(wdt_NewDate, True)
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as btnPrev with +1 month. The 15th of December moves to the 1st of January of the next
    ''' year.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wi_Month As Integer = 1
        Dim wi_Day As Integer = 1
        Try

            Dim wdt_CurrentDate As Date = uciMonthView.ActiveDay.Date

            Dim wdt_NewDate As Date = wdt_CurrentDate.AddMonths(wi_Month)
            wdt_NewDate = New Date(wdt_NewDate.Year, wdt_NewDate.Month, wi_Day)

            UmvsMonthview.ScrollDayIntoView(wdt_NewDate, True)

            UmvsMonthview.CalendarInfo.ActiveDay = UmvsMonthview.CalendarInfo.GetDay(wdt_NewDate, True)
            wp_GetMonth()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the label from the active day first, then tries the first selected appointment. If that
    ''' read fails, the first Catch swallows the error and the label keeps the active-day text.
    ''' </summary>
    Private Sub UmvsMonthview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmvsMonthview.Click
        Try
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString

            Dim ws_Year As String = UmvsMonthview.CalendarInfo.ActiveDay.Date.Year.ToString
            Dim wins As Integer = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wins + 1) & " - " & ws_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & ws_Year


            ' The last assignment in this block uses the selected appointment's year but the
            ' active day's month name.
            lblMonth.Text = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Month.ToString

            ws_Year = UmvsMonthview.CalendarInfo.SelectedAppointments(0).Day.Date.Year.ToString
            wins = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wins + 1) & " - " & ws_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & ws_Year

        Catch ex As Exception

        End Try
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region "Procedures"
    ''' <summary>
    ''' Builds root → project (Tag "P"+PMID) → manager node, current employees and an Ex Employee
    ''' node holding leavers. Projects come from rows whose empID is the signed-in user, ordered by
    ''' PMName.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Try
            Dim ws_SQLStmt As String
            Dim odtProj, odtList As Data.DataTable
            Dim odrProj, odrList As Data.DataRow

            Dim objProjectManagerNode As TreeNode
            Dim objEmployeeNode As TreeNode
            Dim objProjectNode As TreeNode
            Dim objExEmployeeNode As TreeNode

            'this is 1st descedant
            objProjectManagerNode = tvPMMonthview.Nodes.Add("Project Manager View")
            ' A non-numeric tag, so selecting the root only refreshes the label.
            objProjectManagerNode.Tag = CType("PMV", Object)
            'get distinct pm
            ws_SQLStmt = "SELECT PMID,PMName FROM Project " & _
                            " WHERE empID = " & ObjectForm.gl_EmpID & _
                            " ORDER BY PMName "
            odtList = clsDataStore.Access.FillStatement(ws_SQLStmt)
            For Each odrList In odtList.Rows
                'this is 2nd descedant
                objProjectNode = objProjectManagerNode.Nodes.Add("Add", odrList.Item("PMName"))
                objProjectNode.Text = CType(odrList.Item("PMName"), String)
                ' AfterSelect reads this tag through the child nodes to recover the PMID.
                objProjectNode.Tag = "P" & odrList.Item("PMID")

                'this is 3rd descedant
                'get employee for each project
                ws_SQLStmt = "SELECT Employee.empName FROM Project " & _
                             "LEFT JOIN Employee ON Employee.empID = Project.empID" & _
                              " WHERE Project.empID = " & ObjectForm.gl_EmpID & "" & _
                              " AND Project.PMID = " & odrList.Item("PMID")
                objEmployeeNode = objProjectNode.Nodes.Add(CType(ObjectForm.gl_EmpID, String))
                objEmployeeNode.Text = clsDataStore.Access.GetSingleValue(ws_SQLStmt) & " (Project Manager)"
                ' A numeric tag, so selecting the manager node shows the manager's own hours.
                objEmployeeNode.Tag = ObjectForm.gl_EmpID

                ws_SQLStmt = "SELECT EmployeeProject.epID,EmployeeProject.PMID, Employee.empName,Employee.empID,empLeaveDate" & _
                             " FROM EmployeeProject " & _
                             " INNER JOIN Employee ON EmployeeProject.empID = Employee.empID " & _
                             " WHERE PMID = " & odrList.Item("PMID") & "" & " ORDER BY empName"

                ' One query per project. The rows are then walked twice and split on empLeaveDate:
                ' a null date means a current employee and any date places the employee under Ex
                ' Employee.
                odtProj = clsDataStore.Access.FillStatement(ws_SQLStmt)
                For Each odrProj In odtProj.Rows
                    If IsDBNull(odrProj.Item("empLeaveDate")) Then

                        'this is 4rd descedant
                        objEmployeeNode = objProjectNode.Nodes.Add("Add", odrProj.Item("empID"))

                        objEmployeeNode.Text = CType(odrProj.Item("empName"), String)
                        objEmployeeNode.Tag = (odrProj.Item("empID"))

                    End If
                Next odrProj
                'this is 5th descedant
                'EX EMPLOYEE
                objExEmployeeNode = New TreeNode
                ' The Ex Employee node is added for every project, even one with no leavers. It
                ' carries the project's tag so that employees below it resolve their PMID the same
                ' way.
                objExEmployeeNode = objProjectNode.Nodes.Add("ExEmployee")
                objExEmployeeNode.Text = "Ex Employee"
                objExEmployeeNode.Tag = "P" & odrList.Item("PMID")
                For Each odrProj In odtProj.Rows
                    If Not IsDBNull(odrProj.Item("empLeaveDate")) Then

                        'this is 4rd descedant
                        objEmployeeNode = objExEmployeeNode.Nodes.Add("Add", odrProj.Item("empID"))

                        objEmployeeNode.Text = CType(odrProj.Item("empName"), String)
                        objEmployeeNode.Tag = (odrProj.Item("empID"))

                    End If
                Next odrProj
            Next odrList
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Defines odt_Date's schema. TshStaticID is an auto-increment key starting at 1, so filled
    ''' rows receive unique keys without the query supplying one.
    ''' </summary>
    Private Sub wp_DataTable()
        Try

            odt_Date = New Data.DataTable
            odt_Date.Columns.Add().ColumnName = "TshStaticID"
            odt_Date.Columns("TshStaticID").DataType = GetType(Long)
            odt_Date.PrimaryKey = New Data.DataColumn() {odt_Date.Columns("TshStaticID")}
            odt_Date.Columns("TshStaticID").AutoIncrement = True
            odt_Date.Columns("TshStaticID").AutoIncrementSeed = 1

            odt_Date.Columns.Add().ColumnName = "TmDate"
            odt_Date.Columns("TmDate").DataType = GetType(Date)

            odt_Date.Columns.Add().ColumnName = "HoursWorked"
            ' HoursWorked is text with a default of "", which is why wp_Fill stores the rounded
            ' number as a string and concatenates it straight into the caption.
            odt_Date.Columns("HoursWorked").DataType = GetType(String)
            odt_Date.Columns("HoursWorked").DefaultValue = ""

            odt_Date.Columns.Add().ColumnName = "EmpID"
            odt_Date.Columns("EmpID").DataType = GetType(Long)

            odt_Date.Columns.Add().ColumnName = "IsDeleted"
            odt_Date.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_Date.Columns("IsDeleted").DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The final assignment sets the label to the abbreviated month name of the active day, which
    ''' depends on the current culture, followed by its year.
    ''' </summary>
    Private Sub wp_GetMonth()

        Try
            lblMonth.Text = UmvsMonthview.CalendarInfo.ActiveDay.Month.ToString

            Dim ws_Year As String = UmvsMonthview.CalendarInfo.ActiveDay.Date.Year.ToString
            Dim wins As Integer = InStr(1, lblMonth.Text, "-")
            lblMonth.Text = lblMonth.Text.Substring(wins + 1) & " - " & ws_Year
            lblMonth.Text = MonthName(UmvsMonthview.CalendarInfo.ActiveDay.Date.Month, True) & " " & ws_Year
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' A profile ID of -1 skips the check. Any other profile passes 36 and wb_Export to
    ''' gp_CheckModuleRights.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then
                'check rights
                'Export
                modLogin.gp_CheckModuleRights(36, wb_Export)
                If wb_Export = False Then

                ElseIf wb_Export = True Then

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The arrow turns orange while the pointer is over it and back to green on MouseLeave.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the btnPrev hover pair for the right-pointing arrow images.
    ''' </summary>
    Private Sub btnNext_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnNext_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Function"
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

#End Region

#Region "Unuse"
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

End Class
