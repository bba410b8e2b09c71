' Builds the in-memory tables behind the daily timesheet form, fills the project and task summary
' grids from the day's entries, and loads per-day side data for the active calendar day and the
' employee in wl_EmpID. odt_DayTable is the shared source. wp_FillGridProSummary and
' wp_FillGridTaskSummary read it and rewrite odt_ProSummary and odt_TaskSummary, so wp_DayTable
' and wp_ProSummary must run first. wp_GetTmID sets wl_TmID, which wp_FillLink, wp_FillAttachment
' and wp_FillOTReason filter on. wp_AddTableStyles styles grid columns by position, so each grid
' must already be bound. Every method catches its own exceptions and shows them in a message box
' instead of passing them up.
Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Replaces odt_DayTable with a new, empty table. A grid or summary fill still holding the old
    ''' table object keeps the old rows. Numeric, text and flag columns get defaults (0, empty
    ''' string, False), so a row added with only some fields set has no DBNull in them. tmDate,
    ''' FromTime and ToTime have no default and stay DBNull until assigned.
    ''' </summary>
    Private Sub wp_DayTable()
        Dim ls_msg As Exception

        'Modify   : 16 Jan 2013
        'Desc     : To create day table for timesheet details

        Try
            '-----------------------------------------------------------------------------------------------------------
            'To create day table for timesheet details
            '-----------------------------------------------------------------------------------------------------------
            odt_DayTable = New DataTable

            With odt_DayTable
                'PK to TshStaticID
                .Columns.Add.ColumnName = "TshStaticID"
                .Columns("TshStaticID").DataType = GetType(Long)
                ' Setting the primary key makes the table reject a second row with an existing
                ' TshStaticID. Together with AutoIncrement from seed 1, rows added without an ID
                ' are numbered 1, 2, 3 and so on, because the step defaults to 1.
                .PrimaryKey = New DataColumn() {odt_DayTable.Columns("TshStaticID")}
                .Columns("TshStaticID").AutoIncrement = True
                .Columns("TshStaticID").AutoIncrementSeed = 1

                ' TmdID and TmID default to 0, so a row built in memory with neither set carries 0
                ' in both.
                .Columns.Add.ColumnName = "TmdID"
                .Columns("TmdID").DataType = GetType(Long)
                .Columns("TmdID").DefaultValue = 0

                .Columns.Add.ColumnName = "TmID"
                .Columns("TmID").DataType = GetType(Long)
                .Columns("TmID").DefaultValue = 0

                .Columns.Add.ColumnName = "tmDate"
                .Columns("tmDate").DataType = GetType(Date)

                .Columns.Add.ColumnName = "tmOTHours"
                .Columns("tmOTHours").DataType = GetType(Double)
                .Columns("tmOTHours").DefaultValue = 0

                .Columns.Add.ColumnName = "empID"
                .Columns("empID").DataType = GetType(Long)
                .Columns("empID").DefaultValue = 0

                .Columns.Add.ColumnName = "Notes"
                .Columns("Notes").DataType = GetType(String)
                .Columns("Notes").DefaultValue = ""

                .Columns.Add.ColumnName = "tmdtNotes"
                .Columns("tmdtNotes").DataType = GetType(String)
                .Columns("tmdtNotes").DefaultValue = ""

                .Columns.Add.ColumnName = "FromTime"
                .Columns("FromTime").DataType = GetType(Date)

                .Columns.Add.ColumnName = "ToTime"
                .Columns("ToTime").DataType = GetType(Date)

                ' TmdNoOfHours is the value both summary fills add up with SUM and round to two
                ' decimals.
                .Columns.Add.ColumnName = "TmdNoOfHours"
                .Columns("TmdNoOfHours").DataType = GetType(Double)
                .Columns("TmdNoOfHours").DefaultValue = 0

                ' ProjectID and TaskID are the grouping keys for the two summaries. Rows left at
                ' the default 0 go into no summary row, because the fills skip ID 0.
                .Columns.Add.ColumnName = "ProjectID"
                .Columns("ProjectID").DataType = GetType(Long)
                .Columns("ProjectID").DefaultValue = 0

                .Columns.Add.ColumnName = "ProjectName"
                .Columns("ProjectName").DataType = GetType(String)
                .Columns("ProjectName").DefaultValue = ""

                .Columns.Add.ColumnName = "WorkID"
                .Columns("WorkID").DataType = GetType(Long)
                .Columns("WorkID").DefaultValue = 0

                .Columns.Add.ColumnName = "WorkName"
                .Columns("WorkName").DataType = GetType(String)
                .Columns("WorkName").DefaultValue = ""

                .Columns.Add.ColumnName = "TaskID"
                .Columns("TaskID").DataType = GetType(Long)
                .Columns("TaskID").DefaultValue = 0

                .Columns.Add.ColumnName = "TaskName"
                .Columns("TaskName").DataType = GetType(String)
                .Columns("TaskName").DefaultValue = ""

                .Columns.Add.ColumnName = "tsIncludeInWrkHrs"
                .Columns("tsIncludeInWrkHrs").DataType = GetType(Boolean)
                .Columns("tsIncludeInWrkHrs").DefaultValue = False

                .Columns.Add.ColumnName = "SubTaskID"
                .Columns("SubTaskID").DataType = GetType(Long)
                .Columns("SubTaskID").DefaultValue = 0

                .Columns.Add.ColumnName = "SubTaskName"
                .Columns("SubTaskName").DataType = GetType(String)
                .Columns("SubTaskName").DefaultValue = ""

                ' Rows flagged IsDeleted stay in the table but drop out of both summaries. The
                ' fills test the flag's text form: False.ToString gives "False", and ToUpper turns
                ' that into "FALSE".
                .Columns.Add.ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(Boolean)
                .Columns("IsDeleted").DefaultValue = False
            End With
            '-----------------------------------------------------------------------------------------------------------
            'End Table Structure
            '-----------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the two summary tables and binds them to their grids once. The fill methods then
    ''' only Clear and refill these same objects. Calling this again replaces the tables and
    ''' rebinds. The ID columns here are Double while the day table's are Long, so values are
    ''' widened when copied across. Column order (ID, name, hours) is what wp_AddTableStyles relies
    ''' on when it hides index 0 and labels indexes 1 and 2.
    ''' </summary>
    Private Sub wp_ProSummary()
        Dim ls_msg As Exception

        'Modify   : 19 Jan 2013
        'Desc     : To create summary tables and bind them to the grids
        Try
            '-----------------------------------------------------------------------------------------------------------
            'Project Summary Group by Project
            '-----------------------------------------------------------------------------------------------------------
            odt_ProSummary = New DataTable

            With odt_ProSummary.Columns
                ' Double matches ld_RowIndex in wp_FillGridProSummary, which also holds IDs as
                ' Double.
                .Add("ProjectID", GetType(Double))
                .Add("ProjectName", GetType(String))
                .Add("TmdNoOfHours", GetType(Double))
            End With

            'Assign Data to Grid
            grdProjectSummary.DataSource = odt_ProSummary
            '-----------------------------------------------------------------------------------------------------------
            'Task Summary Group by Task
            '-----------------------------------------------------------------------------------------------------------
            odt_TaskSummary = New DataTable

            With odt_TaskSummary.Columns
                .Add("TaskID", GetType(Double))
                .Add("TaskName", GetType(String))
                .Add("TmdNoOfHours", GetType(Double))
            End With

            'Assign Data to Grid
            grdTaskSummary.DataSource = odt_TaskSummary
            '-----------------------------------------------------------------------------------------------------------
            'End Fill
            '-----------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the employee's base hours into wd_BaseHrs. A DBNull result becomes 0 before CDbl. IIf
    ''' evaluates both of its arguments, so GetSingleValue runs twice for one assignment.
    ''' </summary>
    Private Sub wp_GetOTHours()
        Dim ls_msg As Exception
        Dim ls_SQL As String

        'Modify   : 17 Jan 2013
        '         : 15 Feb 2015
        'Desc     : To get the employee's base hours

        Try
            ls_SQL = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID
            wd_BaseHrs = CDbl(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL)))
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdLink to the link rows for the current timesheet, so wl_TmID must already be set.
    ''' The SELECT column order (two IDs, then path, name, notes) is what wp_AddTableStyles expects:
    ''' it hides columns 0 and 1 and labels columns 2 to 4.
    ''' </summary>
    Private Sub wp_FillLink()
        Dim ls_msg As Exception
        Dim ls_Sql As String

        'Modify   : 19 Jan 2013
        'Desc     : To fill grid

        Try
            ls_Sql = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes " & _
                     " FROM LinkTimesheet WHERE tmID = " & wl_TmID
            grdLink.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdAttachment to the attachment rows of wl_TmID. The two leading ID columns are the
    ''' ones wp_AddTableStyles hides. File name and notes land at indexes 2 and 3, where it sets
    ''' headers.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Dim ls_msg As Exception
        Dim ls_Sql As String

        'Modify   : 19 Jan 2013
        'Desc     : To fill grid

        Try
            ls_Sql = "SELECT atmID,tmID,atmFileName,atmNotes " & _
                      " FROM AttachmentTimesheet WHERE tmID = " & wl_TmID
            grdAttachment.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the project summary from odt_DayTable. ld_RowIndex remembers the last project seen
    ''' on a non-deleted row. Each time a row's project differs from it, that project's whole group
    ''' is recomputed and its summary row replaced. The result is one row per project even when
    ''' entries are interleaved. Example with project IDs 5, 5, 7, 5 and hours 1.5, 2, 1, 0.25: row
    ''' 0 adds project 5 with 3.75, row 1 is skipped, row 2 adds project 7 with 1, and row 3 deletes
    ''' and re-adds project 5 with 3.75 again.
    ''' </summary>
    Private Sub wp_FillGridProSummary()
        Dim lrow_Temp() As DataRow = Nothing
        Dim lrow_target() As DataRow = Nothing
        Dim ldr_target As DataRow
        Dim ld_RowIndex As Double = 0
        Dim ls_Msg As Exception
        Dim ls_Param As String
        Dim ll_Counter1 As Integer

        'Modify   : 20 Jan 2013
        'Desc     : To fill grid

        Try
            '-----------------------------------------------------------------------------------------------------------
            'Fill Project Summary Grid
            '-----------------------------------------------------------------------------------------------------------
            odt_ProSummary.Clear()

            For ll_Counter1 = 0 To odt_DayTable.Rows.Count - 1
                ' ld_RowIndex starts at 0, so a first row with project 0 is skipped here. Deleted
                ' rows never update ld_RowIndex, so a deleted row between two entries of one
                ' project causes no extra rebuild.
                If odt_DayTable.Rows(ll_Counter1)("ProjectID") <> ld_RowIndex AndAlso odt_DayTable.Rows(ll_Counter1)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then

                    ld_RowIndex = CType(odt_DayTable.Rows(ll_Counter1)("ProjectID"), Double)

                    'Find all the rows for the particular group
                    lrow_Temp = odt_DayTable.Select("ProjectID = " & ld_RowIndex & " AND IsDeleted = 'FALSE'")
                    ' Looks up any summary row already built for this project by an earlier,
                    ' non-adjacent group of entries. Those rows are removed below before the fresh
                    ' total is added.
                    lrow_target = odt_ProSummary.Select("ProjectID = " & ld_RowIndex)

                    ' The current row itself is non-deleted and has this project, so the Select
                    ' normally returns at least that row. This guard only skips the rebuild when
                    ' nothing matches.
                    If lrow_Temp.Length > 0 Then
                        'If the group is repeated with new data clear the group and Bind it again.
                        If lrow_target.Length > 0 Then
                            For ll_Counter As Integer = 0 To lrow_target.Length - 1
                                lrow_target(ll_Counter).Delete()
                            Next
                            ' Summary rows are left Unchanged by the AcceptChanges after each add,
                            ' so Delete only marks them. This AcceptChanges physically removes
                            ' them, so the project does not end up twice in the bound grid.
                            odt_ProSummary.AcceptChanges()
                        End If

                        'Now bind the List to the new table
                        ldr_target = odt_ProSummary.NewRow()
                        ldr_target("ProjectID") = lrow_Temp(0)("ProjectID")
                        ' The name is taken from the first matching entry, so entries of one
                        ' project are expected to share a name.
                        ldr_target("ProjectName") = lrow_Temp(0)("ProjectName")

                        ls_Param = "SUM(TmdNoOfHours)"
                        ' Sums hours over every non-deleted entry of the project, not just the
                        ' current row. The IsDeleted = 'FALSE' filter matches the same rows as the
                        ' loop's text test.
                        ldr_target("TmdNoOfHours") = odt_DayTable.Compute(ls_Param, "ProjectID = " & lrow_Temp(0)("ProjectID") & " AND IsDeleted = 'FALSE'")
                        ' Rounds to two decimals for display. For example, 0.3333 plus 0.5 gives
                        ' 0.8333, which is stored as 0.83.
                        ldr_target("TmdNoOfHours") = Math.Round(CType(ldr_target("TmdNoOfHours"), Double), 2)

                        ' A project ID of 0 still has its total computed but never gets a row, so
                        ' unassigned entries stay out of the grid.
                        If ldr_target("ProjectID") <> 0 Then
                            odt_ProSummary.Rows.Add(ldr_target)
                        End If
                        ldr_target = Nothing
                        ' Commits the new row as Unchanged, so a later Delete of it followed by
                        ' AcceptChanges removes it outright.
                        odt_ProSummary.AcceptChanges()
                    End If
                End If
            Next
            '-----------------------------------------------------------------------------------------------------------
            'End Project Summary
            '-----------------------------------------------------------------------------------------------------------
            Exit Sub
        Catch ex As Exception
            ls_Msg = ex
            MsgBox(ls_Msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            lrow_Temp = Nothing
            lrow_target = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same grouping as the project summary, keyed on TaskID instead. ld_RowIndex holds the last
    ''' task seen on a non-deleted row. A change of task rebuilds that task's single summary row
    ''' from all its non-deleted entries across every project, replacing any row an earlier group
    ''' produced.
    ''' </summary>
    Private Sub wp_FillGridTaskSummary()
        Dim lrow_Temp() As DataRow = Nothing
        Dim lrow_target() As DataRow = Nothing
        Dim ldr_target As DataRow
        Dim ld_RowIndex As Double = 0
        Dim ls_Msg As Exception
        Dim ls_Param As String
        Dim ll_Counter1 As Integer

        'Modify   : 20 Jan 2013
        'Desc     : To fill grid

        Try
            '-----------------------------------------------------------------------------------------------------------
            'Fill Task Summary Grid
            '-----------------------------------------------------------------------------------------------------------
            odt_TaskSummary.Clear()

            For ll_Counter1 = 0 To odt_DayTable.Rows.Count - 1
                ' Entries of one task separated by another task's entries trigger a second
                ' rebuild. It yields the same total, so each task still appears once.
                If odt_DayTable.Rows(ll_Counter1)("TaskID") <> ld_RowIndex AndAlso odt_DayTable.Rows(ll_Counter1)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then

                    ld_RowIndex = CType(odt_DayTable.Rows(ll_Counter1)("TaskID"), Double)

                    'Find all the rows for the particular group
                    lrow_Temp = odt_DayTable.Select("TaskID = " & ld_RowIndex & " AND IsDeleted='FALSE'")
                    lrow_target = odt_TaskSummary.Select("TaskID = " & ld_RowIndex)

                    If lrow_Temp.Length > 0 Then
                        'If the group is repeated with new data clear the group and Bind it again.
                        If lrow_target.Length > 0 Then
                            For ll_Counter As Integer = 0 To lrow_target.Length - 1
                                lrow_target(ll_Counter).Delete()
                            Next
                            ' Removes the stale task rows that Delete only marked, because earlier
                            ' adds were already committed.
                            odt_TaskSummary.AcceptChanges()
                        End If

                        'Now bind the List to the new table
                        ldr_target = odt_TaskSummary.NewRow()
                        ldr_target("TaskID") = lrow_Temp(0)("TaskID")
                        ldr_target("TaskName") = lrow_Temp(0)("TaskName")

                        ls_Param = "SUM(TmdNoOfHours)"
                        ' The task total adds TmdNoOfHours over all non-deleted entries with this
                        ' TaskID, then rounds it to two decimals on the next line.
                        ldr_target("TmdNoOfHours") = odt_DayTable.Compute(ls_Param, "TaskID = " & lrow_Temp(0)("TaskID") & " AND IsDeleted = 'FALSE'")
                        ldr_target("TmdNoOfHours") = Math.Round(CType(ldr_target("TmdNoOfHours"), Double), 2)

                        ' Task 0 is left out of the grid the same way project 0 is.
                        If ldr_target("TaskID") <> 0 Then
                            odt_TaskSummary.Rows.Add(ldr_target)
                        End If
                        ldr_target = Nothing
                        odt_TaskSummary.AcceptChanges()
                    End If
                End If
            Next
            '-----------------------------------------------------------------------------------------------------------
            'End Task Summary
            '-----------------------------------------------------------------------------------------------------------
            Exit Sub
        Catch ex As Exception
            ls_Msg = ex
            MsgBox(ls_Msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            lrow_Temp = Nothing
            lrow_target = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the timesheet header for the calendar's active day and the current employee and
    ''' stores it in wl_TmID. The link, attachment and OT reason grids filter on that ID, so this
    ''' must run before they load. The query is assembled by ClsConditionBuilder from the base
    ''' SELECT plus two equality conditions.
    ''' </summary>
    Private Sub wp_GetTmID()
        Dim lo_CondBuild As New ClsConditionBuilder
        Dim ls_SQL As String
        Dim ls_msg As Exception
        Dim ls_Date As String

        Try
            'Get Timesheet ID
            With umvmMonth.CalendarInfo
                ' The yyyy-MM-dd pattern gives a four-digit year and two-digit month and day. The
                ' date text therefore does not depend on the user's regional short-date setting.
                ls_Date = Format(.ActiveDay.Date, "yyyy-MM-dd")
            End With

            ls_SQL = "SELECT tmID FROM Timesheet"
            lo_CondBuild.BaseQuery = ls_SQL

            lo_CondBuild.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_CondBuild.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_SQL = lo_CondBuild.GetQuery
            ' Unlike the other lookups in this file, the result goes to CLng with no DBNull check.
            ' If the conversion throws, the catch shows the message and wl_TmID keeps its previous
            ' value.
            wl_TmID = CLng(clsDataStore.Access.GetSingleValue(ls_SQL))

        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdOTReason to the overtime reasons of wl_TmID. The LEFT JOIN keeps a reason row even
    ''' when its reason ID has no usrChild match; usrcName is then null. The three leading ID
    ''' columns are hidden by wp_AddTableStyles, and name, description and hours take indexes 3 to
    ''' 5.
    ''' </summary>
    Private Sub wp_FillOTReason()
        Dim ls_msg As Exception
        Dim ls_Sql As String

        'Modify   : 4th Mar 2013
        'Desc     : To fill Grid

        Try
            '15Nov2013 - removed on tmID = WDSID since dropdown removed and change field name from usrcID to ortReason_usrcID
            ls_Sql = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
                      " FROM OTReasonTimesheet LEFT JOIN usrChild  ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
                      " WHERE tmID = " & wl_TmID
            grdOTReason.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Finds an approved leave request of the employee that covers the active day and stores the
    ''' value read in wl_ReqLeave. A DBNull result is stored as 0.
    ''' </summary>
    Private Sub wp_GetReqLeaveID()
        Dim lo_CondBuild As New ClsConditionBuilder
        Dim ls_SQL As String
        Dim ls_msg As Exception
        Dim ls_Date As String
        Dim ls_MonthStart As String

        'Modify   : 6th Mar 2013
        'Desc     : To get the approved leave ID for the active day

        Try
            'Get active day
            With umvmMonth.CalendarInfo
                ls_MonthStart = .ActiveDay.Month.Year.YearNumber & "-" & .ActiveDay.Month.MonthNumber & "-01"
                ls_Date = Format(.ActiveDay.Date, "yyyy-MM-dd")
            End With

            ls_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            lo_CondBuild.BaseQuery = ls_SQL

            ' The two conditions make the range inclusive at both ends. A request running from day
            ' 10 to day 12 matches when the active day is 10, 11 or 12.
            lo_CondBuild.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_CondBuild.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_CondBuild.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ' Restricts the lookup to requests whose status equals the Approved value of
            ' modLogin.eSysChild.
            lo_CondBuild.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, modLogin.eSysChild.Approved, Nothing, True)

            ls_SQL = lo_CondBuild.GetQuery

            wl_ReqLeave = CLng(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL)))

        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Works in two steps. First it reads the employee's holiday list ID (0 when DBNull). Then it
    ''' looks for an entry in that list on the active day and stores its ID in wl_HllID. An employee
    ''' without a list is searched under hlID 0.
    ''' </summary>
    Private Sub wp_GetHolID()
        Dim lo_CondBuild As New ClsConditionBuilder
        Dim ls_SQL As String
        Dim ls_msg As Exception
        Dim ls_Date As String
        Dim ll_HLID As Long
        Dim ls_HLName As String

        'Modify   : 7th Mar 2013
        'Desc     : To get holiday ID


        Try
            'Get User HlID
            ls_SQL = "SELECT hlID FROM Employee WHERE empID = " & wl_EmpID
            ll_HLID = CLng(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL)))

            'Get active day
            With umvmMonth.CalendarInfo
                ls_Date = Format(.ActiveDay.Date, "yyyy-MM-dd")
            End With

            ls_SQL = "SELECT hllID,hllDate FROM HolidayList"
            lo_CondBuild.BaseQuery = ls_SQL

            lo_CondBuild.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ll_HLID, Nothing, True)
            lo_CondBuild.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)

            ls_SQL = lo_CondBuild.GetQuery

            wl_HllID = CLng(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL)))
            ' A DBNull entry ID becomes 0 and takes the Else branch. The label is hidden, so a
            ' holiday name from the previously viewed day is not left showing.
            If wl_HllID > 0 Then
                ls_SQL = "SELECT hllName FROM HolidayList WHERE hllID = " & wl_HllID
                ' A null holiday name becomes an empty string, so the label is shown with no text.
                ls_HLName = CStr(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL)))

                lblHoliday.Visible = True
                lblHoliday.Text = ls_HLName
            Else
                lblHoliday.Visible = False
            End If

        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Sets headers, widths and alignment on each grid by column index, not by name. Each grid must
    ''' already be bound with its columns in the order its data source defines. If a grid has fewer
    ''' columns than an index used here, the exception ends the whole method, and the grids after it
    ''' keep their default look. Every visible column is set to ReadOnly.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Dim ls_msg As Exception

        'Modify   : 15th Jan 2013
        'Desc     : To add table properties

        Try
            'Project Summary
            With grdProjectSummary
                ' Column 0 is the project ID, which is kept in the table for grouping but hidden
                ' from the user.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Project Name"
                .Columns(1).Width = 105
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 100
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            '-----------------------------------------------------------------------------------------------------------
            'Task Summary
            '-----------------------------------------------------------------------------------------------------------
            With grdTaskSummary
                ' Column 0 is the task ID, hidden in the same way as the project ID above.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Task Name"
                .Columns(1).Width = 105
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 100
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            '-----------------------------------------------------------------------------------------------------------
            'Link
            '-----------------------------------------------------------------------------------------------------------
            With grdLink
                ' The first two link columns are the link ID and the timesheet ID, needed for
                ' lookups but hidden here.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Path"
                .Columns(2).Width = 105
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "File Name"
                .Columns(3).Width = 98
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Notes"
                .Columns(4).Width = 98
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            '-------------------------------------------------------------------------------------------------
            'Attachment
            '-------------------------------------------------------------------------------------------------
            With grdAttachment
                ' Hides the attachment and timesheet IDs that wp_FillAttachment selects first.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Name"
                .Columns(2).Width = 98
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 98
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            '-----------------------------------------------------------------------------------------------------------
            'OT Reason
            '-----------------------------------------------------------------------------------------------------------
            With grdOTReason
                ' Hides the three leading ID columns of the OT reason query: the reason row ID,
                ' the timesheet ID and the reason's child ID.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Reason"
                .Columns(3).Width = 120
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Description"
                .Columns(4).Width = 130
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Hrs Spent"
                .Columns(5).Width = 100
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            '-----------------------------------------------------------------------------------------------------------
            'Expense
            '-----------------------------------------------------------------------------------------------------------
            With grdExpense
                ' grdExpense must have at least four columns by the time this runs. Column 0 is
                ' hidden, and columns 1 to 3 are labelled expense type, amount and description.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Expense Type"
                .Columns(1).Width = 100
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Amount"
                .Columns(2).Width = 60
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 70
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            '-----------------------------------------------------------------------------------------------------------
            'File Transfer
            '-----------------------------------------------------------------------------------------------------------
            With grdFTP
                ' grdFTP needs at least four columns. Its first two are hidden, and file name and
                ' notes are expected at indexes 2 and 3.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Name"
                .Columns(2).Width = 110
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 120
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
            '-----------------------------------------------------------------------------------------------------------
            'End Table Properties
            '-----------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ls_msg = ex
            MsgBox(ls_msg.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

End Class
