' Colours calendar days for the employee in gl_EmpID from three database queries: holidays,
' approved leave and rejected submissions. It also totals hours per project and per task from
' odt_DayTable into two summary tables, lays out the columns of the form's grids, checks the time
' slots in odt_Temp for overlaps, and turns controls on or off according to module rights.
' wp_ProSummary creates and binds odt_ProSummary and odt_TaskSummary. The two fill methods then
' clear and refill those same instances, so wp_ProSummary has to run first. wp_AddTableStyles
' reaches grid columns by position, so each grid must already have its columns in the expected
' order. Every method catches its own exceptions and shows them in a message box instead of
' rethrowing, so callers carry on after a failure.
Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Variables "
#End Region

#Region " Calendar menthods "
    ''' <summary>
    ''' Sets dark orange as the forecolour of each holiday date in UltraCalendarLook1. The joins
    ''' link each HolidayList date to the employee through Holiday and Employee on hlID. The WHERE
    ''' clause filters on month number and employee only, so matching dates from any year come back.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Long)


        Dim ls_sql As String
        Dim odr_HolidayRow As DataRow
        Dim odt_calendar As New DataTable
        Try
            With New clsDataStore.Access
                ls_sql = "SELECT hllDate FROM (HolidayList " & _
                " LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID) LEFT JOIN Employee ON Holiday.hlID = Employee.hlID " & _
                " WHERE MONTH(hllDate) = " & Mnth & " AND empID = " & gl_EmpID

                .FillStatement(ls_sql, odt_calendar)
                For Each odr_HolidayRow In odt_calendar.Rows
                    ' The column is read as "HllDate" but was selected as hllDate. DataRow lookup
                    ' by name is case-insensitive when the name is unambiguous, so this finds the
                    ' column.
                    Me.UltraCalendarLook1.GetDayLook(odr_HolidayRow("HllDate"), True).Appearance.ForeColor = Color.DarkOrange
                Next
            End With
        Catch ex As Exception
            ' Query or formatting errors end the colouring at the failing row. Days already
            ' coloured keep their colour.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Works in two passes. First it runs wp_MkLvGreen once per approved leave request that
    ''' overlaps the month. Then it colours green every timesheet day in the month that has a leave
    ''' id, and finally it calls wp_GetReqLeaveID.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Long)
        Dim odt_calendar As New DataTable
        Dim ls_sql As String
        Dim odr_LeaveRow As DataRow
        Dim odr_TimesheetRow As DataRow
        Dim odt_Leave As New DataTable
        Try
            With New clsDataStore.Access
                ' Dates become a month index, year*12+month, so a request that crosses a year
                ' boundary still matches. Example: a request from November of year Y to February
                ' of Y+1, checked for January of Y+1 (index (Y+1)*12+1). The from index Y*12+11 is
                ' not greater than it and the to index (Y+1)*12+2 is not less than it, so the
                ' request is selected.
                ls_sql = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave " & _
                         " WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & _
                         " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & _
                         " AND rlStatus_syscID = " & clsASL.e_LvStat.Approved & _
                         " AND empID = " & gl_EmpID

                .FillStatement(ls_sql, odt_Leave)
                For Each odr_LeaveRow In odt_Leave.Rows
                    ' wl_ReqLeave is overwritten on each row. After the loop it holds the last
                    ' request's rlID, or its earlier value if no rows came back.
                    wl_ReqLeave = odr_LeaveRow("rlID")
                    wp_MkLvGreen()
                Next
                ' This filters on both month and year, unlike the holiday query. Only days whose
                ' timesheet row has a non-null lvID are turned green.
                ls_sql = "SELECT Tmdate FROM Timesheet " & _
                " WHERE MONTH(tmDate) = " & Mnth & _
                " AND YEAR(Tmdate) = " & year & _
                " AND lvID IS NOT NULL" & _
                " AND empID = " & gl_EmpID

                .FillStatement(ls_sql, odt_calendar)
                For Each odr_TimesheetRow In odt_calendar.Rows
                    UltraCalendarLook1.GetDayLook(odr_TimesheetRow("Tmdate"), True).Appearance.ForeColor = Color.Green
                Next
                wp_GetReqLeaveID()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Only submissions whose stmFromDate falls in the given month and year are returned. A
    ''' rejected period that started in the previous month is not picked up here.
    ''' </summary>
    Private Sub wp_ActiveRejectedDates(ByVal Mnth As Integer, ByVal year As Long)

        Dim ls_sql As String
        Dim odr_row As DataRow
        Try
            With New clsDataStore.Access
                ls_sql = "SELECT stmID,stmFromDate,stmToDate " & _
                        " FROM SubmitTimesheet " & _
                        " WHERE MONTH(stmFromDate) = " & Mnth & _
                        " AND YEAR (stmFromDate) = " & year & _
                        " AND stmStatus_SyscID = " & clsASL.e_TSStat.Rejected & _
                        " AND empID = " & gl_EmpID
                ' odt_RejectedDates is a form-level table, not a local one, so the rows filled
                ' here stay reachable by other members of the form after this method returns.
                .FillStatement(ls_sql, odt_RejectedDates)

                For Each odr_row In odt_RejectedDates.Rows
                    ' wl_subTmsID is set to each rejected submission's stmID just before
                    ' wp_MkRjRed runs for that row.
                    wl_subTmsID = odr_row("stmID")
                    wp_MkRjRed()
                Next

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region

#Region " Timesheet "

    ''' <summary>
    ''' Returns True, after showing a message, at the first non-deleted slot in odt_Temp that
    ''' overlaps another non-deleted slot. Otherwise it returns False. If an exception is caught,
    ''' the function also ends with the default False.
    ''' </summary>
    Private Function wf_CheckDuplicateTime() As Boolean
        Dim drTemp() As DataRow = odt_Temp.Select("IsDeleted=False")
        ' The view covers the whole of odt_Temp. Excluding deleted rows and the row under test is
        ' left to the RowFilter built below.
        Dim odv_CheckDuplicate As New DataView(odt_Temp)
        Dim odr_Row As DataRow
        Try
            For Each odr_Row In drTemp
                ' Another row counts as overlapping if this row's start lies in [its FromTime, its
                ' ToTime), or if both start and end are equal to its own. Taken as times of day:
                ' 09:00-10:00 against 08:30-09:30 matches, because 09:00 >= 08:30 and 09:00 <
                ' 09:30. For 08:00-09:00 against 08:30-09:30, the first row's start is earlier, so
                ' that direction misses. The outer loop later tests the second row (08:30 lies in
                ' [08:00, 09:00)) and catches it. Adjacent slots such as 08:00-09:00 and
                ' 09:00-10:00 do not match, because 09:00 < 09:00 is false.
                odv_CheckDuplicate.RowFilter = " (('" & FormatDateTime(odr_Row("FromTime"), DateFormat.ShortTime) & "' >= FromTime AND '" &
                FormatDateTime(odr_Row("FromTIme"), DateFormat.ShortTime) & "' < ToTime) " &
                " OR ('" & FormatDateTime(odr_Row("FromTime"), DateFormat.ShortTime) & "' = FromTime AND '" &
                FormatDateTime(odr_Row("ToTime"), DateFormat.ShortTime) & "' = ToTime)) AND " &
                odr_Row("TshStaticID") & " <> TshStaticID and IsDeleted=False"

                If odv_CheckDuplicate.Count > 0 Then
                    MsgBox("Time " & Format(odr_Row("FromTime"), "HH:mm") & "-" & Format(odr_Row("ToTime"), "HH:mm") & _
                            " Overlaps With " & Format(odv_CheckDuplicate(0)("FromTime"), "HH:mm") & "-" & Format(odv_CheckDuplicate(0)("ToTime"), "HH:mm") & vbNewLine & _
                                 "Please delete anyone time slot and " & vbNewLine & "Try again!", MsgBoxStyle.Critical, "TimeTracker")
                    ' Stops at the first overlap found. Only one conflicting pair is reported per
                    ' call.
                    Return True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            drTemp = Nothing
            odr_Row = Nothing
            odv_CheckDuplicate = Nothing
        End Try
    End Function
    Private Sub wp_Save()

        Try
            ' A zero wl_TmID routes to wp_Add and any other value to wp_Edit. Exceptions from
            ' either are shown here, not passed up.
            If wl_TmID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Projected Summary"
    Private Sub wp_ProSummary()

        Try
            ' Creates new table objects on every call and rebinds the grids to them. Earlier
            ' instances, and any rows in them, are dropped from the grids.
            odt_ProSummary = New DataTable 'GSNMT256
            Dim Column As DataColumnCollection = odt_ProSummary.Columns
            ' IDs are typed as Double so that the fill methods can compare them with numeric
            ' values and build numeric Select filters.
            Column.Add("ProjectID", GetType(Double))
            Column.Add("ProjectName", GetType(String))
            Column.Add("TmdNoOfHours", GetType(Double))

            grdProjectSummary.DataSource = odt_ProSummary

            'GSNMT256
            odt_TaskSummary = New DataTable
            Dim TaskColumn As DataColumnCollection = odt_TaskSummary.Columns
            TaskColumn.Add("TaskID", GetType(Double))
            TaskColumn.Add("TaskName", GetType(String))
            TaskColumn.Add("TmdNoOfHours", GetType(Double))
            grdTaskSummary.DataSource = odt_TaskSummary
            'GSNMT256
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    Private Sub wp_AddTableStyles()
        'GSACC-67
        Try
            ' Edition 8 formats only grdProjectSummary. Every other edition value also formats the
            ' task, link, attachment, OT reason, expense and FTP grids.
            Select Case lg_Edition
                Case 8
                    With Me.grdProjectSummary
                        ' Column indexes must match the bound table's order: 0 ProjectID, 1
                        ' ProjectName, 2 TmdNoOfHours, as added in wp_ProSummary. An index outside
                        ' the grid's columns throws. The catch then skips all remaining formatting
                        ' in this Select block.
                        .Columns(0).Visible = False 'ProjectID
                        .Columns(1).HeaderText = "Project Name" : .Columns(1).Width = 112 : .Columns(1).ReadOnly = True
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(2).HeaderText = "Hours Worked" : .Columns(2).Width = 112 : .Columns(2).ReadOnly = True 'GSNMT338
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
                Case Else
                    With Me.grdProjectSummary
                        .Columns(0).Visible = False 'ProjectID
                        .Columns(1).HeaderText = "Project Name" : .Columns(1).Width = 112 : .Columns(1).ReadOnly = True
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(2).HeaderText = "Hours Worked" : .Columns(2).Width = 112 : .Columns(2).ReadOnly = True 'GSNMT338
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With

                    'GSACC-67
                    With Me.grdTaskSummary
                        ' Follows odt_TaskSummary's column order: TaskID, TaskName, TmdNoOfHours.
                        .Columns(0).Visible = False 'TaskID
                        .Columns(1).HeaderText = "Task Name" : .Columns(1).Width = 112 : .Columns(1).ReadOnly = True 'GSNMT338
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(2).HeaderText = "Hours Worked" : .Columns(2).Width = 112 : .Columns(2).ReadOnly = True 'GSNMT338
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With

                    With Me.grdLink
                        ' Columns 0 and 1 are hidden and columns 2 to 4 are shown read-only. This
                        ' needs the bound source to have at least five columns.
                        .Columns(0).Visible = False
                        .Columns(1).Visible = False 'GSACC-132
                        .Columns(2).HeaderText = "File Path" : .Columns(2).Width = 86 : .Columns(2).ReadOnly = True 'GSACC-132
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(3).HeaderText = "File Name" : .Columns(3).Width = 80 : .Columns(3).ReadOnly = True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(4).HeaderText = "Notes" : .Columns(4).Width = 76 : .Columns(4).ReadOnly = True
                        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
                    'GSACC-67 GSACC-132
                    With Me.grdAttachment
                        .Columns(0).Visible = False
                        .Columns(1).Visible = False
                        .Columns(2).HeaderText = "File Name" : .Columns(2).Width = 113 : .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(3).HeaderText = "Notes" : .Columns(3).Width = 112 : .Columns(3).ReadOnly = True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
                    'GSACC-67
                    With Me.grdOTReason
                        ' Hides the first three columns. Columns 3 to 5 need a source with at
                        ' least six columns.
                        .Columns(0).Visible = False
                        .Columns(1).Visible = False
                        .Columns(2).Visible = False
                        .Columns(3).HeaderText = "Reason" : .Columns(3).Width = 120 : .Columns(3).ReadOnly = True 'GSNMT338
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(4).HeaderText = "Description" : .Columns(4).Width = 130 : .Columns(4).ReadOnly = True 'GSNMT338
                        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(5).HeaderText = "Hrs Spent" : .Columns(5).Width = 100 : .Columns(5).ReadOnly = True
                        .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
                    'GSACC-67 GSACC-55
                    'Expense
                    Me.grdExpense.Columns(0).Visible = False 'TmpdID
                    With Me.grdExpense
                        .Columns(1).HeaderText = "Expense Type" : .Columns(1).Width = 100 : .Columns(1).ReadOnly = True 'GSNMT338
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(2).HeaderText = "Amount" : .Columns(2).Width = 60 : .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(3).HeaderText = "Description" : .Columns(3).Width = 70 : .Columns(3).ReadOnly = True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
                    'GSNMT231
                    With Me.grdFTP
                        .Columns(0).Visible = False 'GSACC-132
                        .Columns(1).Visible = False 'GSACC-132
                        .Columns(2).HeaderText = "File Name" : .Columns(2).Width = 110 : .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(3).HeaderText = "Notes" : .Columns(3).Width = 120 : .Columns(3).ReadOnly = True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End With
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds odt_ProSummary so that each active project in odt_DayTable gets one row with its
    ''' summed hours. ProjectID remembers the last project handled, so only consecutive repeats are
    ''' skipped. A project that reappears later is recomputed, and its old summary row is deleted
    ''' and re-added at the end. Example: day rows with ProjectIDs 5,5,7,5 and hours 1,2,3,4. Row 0
    ''' adds 5 with 1+2+4=7. Row 1 is skipped. Row 2 adds 7 with 3. Row 3 removes 5 and re-adds it
    ''' with 7, leaving the order 7 then 5.
    ''' </summary>
    Private Sub wp_FillGridProSummary() 'GSNMT256
        Dim dr() As DataRow = Nothing
        Dim drNew() As DataRow = Nothing
        Dim drTemp As DataRow = Nothing
        Dim ProjectID As Double = 0
        Try
            ' Add additional rows from current DayTable
            odt_ProSummary.Clear()
            ' ProjectID starts at 0, so day rows whose ProjectID is 0 never pass the first test
            ' and get no summary row.
            For i As Integer = 0 To (odt_DayTable.Rows.Count - 1)

                'Delete all the existing projects from the grid

                If odt_DayTable.Rows(i)("ProjectID") <> ProjectID _
                AndAlso odt_DayTable.Rows(i)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then

                    'if ProjectID is the same as previous , ignore it
                    ProjectID = CDbl(odt_DayTable.Rows(i)("ProjectID"))

                    'find all other rows in the DayTable which have the same ProjectID
                    dr = odt_DayTable.Select("ProjectID = " & ProjectID & " AND IsDeleted = 'FALSE'")

                    'find all other rows in our grid which have the same ProjectID
                    drNew = odt_ProSummary.Select("ProjectID = " & ProjectID)

                    If dr.Length > 0 Then
                        'GSNMT321

                        If drNew.Length > 0 Then
                            For j As Integer = 0 To (drNew.Length - 1)
                                drNew(j).Delete()
                            Next
                            ' AcceptChanges is needed for the deleted rows to leave the Rows
                            ' collection. Without it they would stay in the table in the Deleted
                            ' state.
                            odt_ProSummary.AcceptChanges()
                        End If

                        drTemp = odt_ProSummary.NewRow
                        drTemp("ProjectID") = dr(0)("ProjectID") 'GSNMT256
                        drTemp("ProjectName") = dr(0)("ProjectName") 'GSNMT256
                        'Sum all other rows from temp table into drTemp
                        drTemp("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "ProjectID = " & dr(0)("ProjectID") & " AND IsDeleted = 'FALSE'")


                        ' Math.Round to 2 places uses round-half-to-even by default, e.g. a sum of
                        ' 7.499999 becomes 7.5.
                        drTemp("TmdNoOfHours") = Math.Round(CDbl(drTemp("TmdNoOfHours")), 2) 'GSNMT338

                        'add new row to the grid

                        If drTemp("ProjectID") <> 0 Then '' avoid adding the null ProjectID

                            odt_ProSummary.Rows.Add(drTemp)
                        End If
                        drTemp = Nothing
                        ' Marks the new row as unchanged, so the table never carries pending Added
                        ' state between passes.
                        odt_ProSummary.AcceptChanges()
                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dr = Nothing
            drNew = Nothing
        End Try
    End Sub
    'GSACC-67
    Private Sub wp_FillGridTaskSummary() 'GSNMT256
        Dim dr() As DataRow = Nothing
        Dim drNew() As DataRow = Nothing
        Dim drTemp As DataRow = Nothing
        Dim TaskID As Double = 0
        Try
            ' Add additional rows from current DayTable
            odt_TaskSummary.Clear()
            ' As with projects, TaskID starts at 0, so day rows with TaskID 0 are never
            ' summarised.
            For i As Integer = 0 To (odt_DayTable.Rows.Count - 1)

                'Delete all the existing Task from the grid

                If odt_DayTable.Rows(i)("TaskID") <> TaskID _
                AndAlso odt_DayTable.Rows(i)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then

                    'if TaskID is the same as previous , ignore it
                    TaskID = CDbl(odt_DayTable.Rows(i)("TaskID"))

                    'find all other rows in the DayTable which have the same TaskID
                    dr = odt_DayTable.Select("TaskID = " & TaskID & " AND IsDeleted='FALSE'")

                    'find all other rows in our grid which have the same TaskID
                    drNew = odt_TaskSummary.Select("TaskID = " & TaskID)

                    If dr.Length > 0 Then
                        'GSNMT321

                        If drNew.Length > 0 Then
                            For j As Integer = 0 To (drNew.Length - 1)
                                drNew(j).Delete()
                            Next
                            ' Removes the deleted rows from Rows before the task's recomputed row
                            ' is added, so the task never appears twice.
                            odt_TaskSummary.AcceptChanges()
                        End If

                        drTemp = odt_TaskSummary.NewRow
                        drTemp("TaskID") = dr(0)("TaskID") 'GSNMT256
                        drTemp("TaskName") = dr(0)("TaskName") 'GSNMT256
                        'Sum all other rows from temp table into drTemp
                        drTemp("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "TaskID = " & dr(0)("TaskID") & " AND IsDeleted = 'FALSE'")


                        drTemp("TmdNoOfHours") = Math.Round(CDbl(drTemp("TmdNoOfHours")), 2) 'GSNMT338

                        'add new row to the grid

                        If drTemp("TaskID") <> 0 Then '' avoid adding the null TaskID

                            odt_TaskSummary.Rows.Add(drTemp)
                        End If
                        drTemp = Nothing
                        odt_TaskSummary.AcceptChanges()
                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dr = Nothing
            drNew = Nothing
        End Try
    End Sub
#End Region

#Region " Check Rights "
    ''' <summary>
    ''' Sets Enabled or Visible on toolbar, menu and grid buttons from the three rights flags. A
    ''' profile id of -1 skips everything, so all controls keep their current state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            'gl_ProfileID = -1 for SuperUser always for login
            If gl_ProfileID <> -1 Then

                ' The wb_Add, wb_Modify and wb_Delete flags are passed to this call and read right
                ' after it. Their values at this point decide every state set below.
                modLogin.gp_CheckModuleRights(1, wb_Add, wb_Modify, wb_Delete)
                'Add button
                If wb_Add = False Then
                    btnAdd.Enabled = False
                    tsmAdd.Enabled = False
                    btnAddLink.Enabled = False

                    btnAddAtt.Enabled = False
                    tsbAdd.Enabled = False
                ElseIf wb_Add = True Then
                    btnAdd.Enabled = True
                    tsmAdd.Enabled = True
                    btnAddLink.Enabled = True

                    btnAddAtt.Enabled = True
                    tsbAdd.Enabled = True
                End If
                'Modify 
                If wb_Modify = False Then
                    btnEdit.Enabled = False
                    tsmEdit.Enabled = False
                    tsbEdit.Enabled = False
                    btnNotes.Enabled = False
                ElseIf wb_Modify = True Then
                    btnEdit.Enabled = True
                    tsmEdit.Enabled = True
                    tsbEdit.Enabled = True
                    ' On edition 8, llOtHrs and btnNotes are hidden instead of enabled. Without
                    ' modify rights, btnNotes is disabled but its visibility is left unchanged.
                    If lg_Edition = 8 Then
                        'GSNMT717..Dis-appear button for Timesheet of Timesheet elite
                        llOtHrs.Visible = False
                        btnNotes.Visible = False
                    Else
                        llOtHrs.Enabled = True
                        btnNotes.Enabled = True
                    End If

                End If
                'Delete Rights
                If wb_Delete = False Then
                    btnDelete.Enabled = False
                    tsmDelete.Enabled = False
                    btnDelAtt.Enabled = False
                    btnDeleteLink.Enabled = False
                    btnDeleteOTRsn.Enabled = False
                    tsbDelete.Enabled = False
                ElseIf wb_Delete = True Then
                    btnDelete.Enabled = True
                    tsmDelete.Enabled = True
                    btnDelAtt.Enabled = True
                    btnDeleteLink.Enabled = True
                    btnDeleteOTRsn.Enabled = True
                    tsbDelete.Enabled = True
                End If

                'GSNMT301
                If (wb_Modify = False And wb_Add = False) Then
                    btnAdd.Enabled = False
                    tsmAdd.Enabled = False
                    btnAddLink.Enabled = False

                    btnAddAtt.Enabled = False
                    btnEdit.Enabled = False
                    tsmEdit.Enabled = False
                    tsbEdit.Enabled = False
                    llOtHrs.Enabled = False
                ElseIf (wb_Modify = True And wb_Add = True) Then
                    btnAdd.Enabled = True
                    tsmAdd.Enabled = True
                    btnAddLink.Enabled = True

                    btnAddAtt.Enabled = True
                    btnEdit.Enabled = True
                    tsmEdit.Enabled = True
                    tsbEdit.Enabled = True

                    If lg_Edition = 8 Then
                        'GSNMT717..Dis-appear button for Timesheet of Timesheet elite
                        llOtHrs.Visible = False
                    Else
                        llOtHrs.Enabled = True
                    End If
                End If
                'GSNMT301EN
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub
#End Region
End Class
