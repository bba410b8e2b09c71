' Fills the summary and status parts of the ad hoc timesheet form for the day that is active in
' the month calendar. The leave, expense and attachment methods query the database or the grids
' and then set labels. wp_ProSummary creates the two summary tables and binds them to their grids;
' wp_AddTableStyles then lays out each grid's columns by index; the fill methods rebuild the
' summary tables from odt_DayTable. Shared form state includes wl_EmpID, wl_TmID, the active
' calendar day and wb_FTP_Enable, which wp_IsFTPEnabled sets and wp_CountAtt reads. Every method
' catches its own exceptions and shows them in a "TimeTracker" message box, so a failure never
' reaches the caller.
Imports System.IO.Path

Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declarations"

#End Region

#Region "Modules"

    ''' <summary>
    ''' Sets the leave labels in two stages. It first reads the leave type and leave id stored on
    ''' the timesheet row for wl_TmID and wl_EmpID. It then looks for an approved leave request
    ''' covering the active day, which can override part of that display.
    ''' </summary>
    Private Sub wp_GetLeaveType()

        Dim lvID As Long
        Dim lvName As String
        Dim ls_Date As String
        Dim ls_SQL As String
        Dim lobjClsCon As New ClsConditionBuilder

        Try

            lblLeaveDisplay.Visible = False
            ' The active day is formatted as yyyy-MM-dd because this string is what both date
            ' conditions added below compare against.
            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            lblLeave.Text = ""
            ls_SQL = "SELECT lvType_SyscID FROM Timesheet " & _
                        " WHERE tmID = " & wl_TmID & _
                         " AND EmpID = " & wl_EmpID
            ' IIf evaluates both of its branches, so GetSingleValue runs the same query twice
            ' here; a DBNull result is stored as 0.
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ls_SQL = "SELECT lvID FROM Timesheet " & _
                        " WHERE tmID = " & wl_TmID & _
                         " AND EmpID = " & wl_EmpID
            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            ' A zero leave id means the timesheet row records no leave. In that case lblLeave
            ' stays empty from above, and lblLeaveDisplay stays hidden.
            If wl_LvID <> 0 Then
                ls_SQL = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                lvName = clsDataStore.Access.GetSingleValue(ls_SQL)

                ' When the leave type id is 7, "(h)" is appended to the name on all three labels,
                ' so a leave named X shows as "X(h)".
                If wl_LvType = 7 Then
                    lblLeave.Text = lvName & "(h)"
                    lblLeaveDisplay.Text = lvName & "(h)"
                    lblHoliday.Text = lvName & "(h)"
                    lblHoliday.Visible = True
                Else

                    lblLeave.Text = lvName
                    lblLeaveDisplay.Text = lvName
                    lblHoliday.Text = lvName
                    lblHoliday.Visible = True
                End If


            End If

            ' Matches one approved request for this employee whose rlFromDate..rlToDate range
            ' contains the active day. The day itself is included at both ends because the
            ' operators are >= and <=.
            ls_SQL = "SELECT rlID FROM RequestLeave"
            lobjClsCon.BaseQuery = ls_SQL
            lobjClsCon.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lobjClsCon.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            lobjClsCon.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, Nothing, True)
            ls_SQL = lobjClsCon.GetQuery

            lvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
            ' This name lookup runs even when no request was found and lvID is 0, but its result
            ' is used only when lvID is non-zero.
            ls_SQL = "SELECT lvName FROM RequestLeave " & _
                        " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
                         " WHERE rlID = " & lvID

            lvName = clsDataStore.Access.GetSingleValue(ls_SQL)

            ' An approved request overrides lblLeave and lblHoliday. lblLeaveDisplay keeps the
            ' text taken from the timesheet row.
            If lvID <> 0 Then
                lblLeave.Text = lvName
                lblHoliday.Text = lvName
                lblHoliday.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' With FTP enabled, only the FTP grid is counted. Otherwise the attachment and link grids are
    ''' added together, so 2 attachments and 3 links show 5.
    ''' </summary>
    Private Sub wp_CountAtt()
        Dim ll_Count As Long
        Try
            If wb_FTP_Enable = True Then
                ll_Count = grdFTP.RowCount
            Else
                ll_Count = CLng(grdAttachment.RowCount) + CLng(grdLink.RowCount)
            End If

            ' The Long count is converted implicitly to text for the label.
            lblAtt.Text = ll_Count

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the status of the expense submitted exactly on the active day. Status ids 4, 6 and 5
    ''' map to Submitted, Approved and Rejected. Any other value hides the label, including the 0
    ''' stored for a DBNull result.
    ''' </summary>
    Private Sub wp_GetExpenseStatus()

        Dim ls_SQL As String
        Dim ls_Date As String
        Dim lobjClsCon As New ClsConditionBuilder

        Try

            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_SQL = "SELECT seStatus_syscID FROM SubmitExpense"
            lobjClsCon.BaseQuery = ls_SQL
            lobjClsCon.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_SQL = lobjClsCon.GetQuery
            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))

            If wl_ExpStsID = 4 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Submitted"
            ElseIf wl_ExpStsID = 6 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Approved"
            ElseIf wl_ExpStsID = 5 Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Rejected"
            Else
                lblExpStatus.Visible = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Looks for an expense submission whose seFromDate..seToDate range contains the active day and
    ''' whose status is 4, 6 or 5. Only when one is found does it fetch that status and set
    ''' lblExpStatus. When none is found, the label is left as an earlier call set it.
    ''' </summary>
    Private Sub wp_ExpStsID()
        Dim ds_Stus As Long
        Dim ls_SQL As String
        Dim ls_Date As String
        Dim lobjClsCon As New ClsConditionBuilder
        Try

            ls_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' The status restriction lives in the base query, and the builder adds the employee
            ' and date-range conditions to it.
            ls_SQL = "SELECT seID FROM SubmitExpense " & _
                    " WHERE (seStatus_syscID = " & 4 & _
                    " OR seStatus_syscID = " & 6 & _
                    " OR seStatus_syscID = " & 5 & ")"

            lobjClsCon.BaseQuery = ls_SQL
            lobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            lobjClsCon.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lobjClsCon.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            ls_SQL = lobjClsCon.GetQuery
            wl_SEID = clsDataStore.Access.GetSingleValue(ls_SQL)

            If wl_SEID <> 0 Then
                ' A new builder is created instead of reusing the first one, which already holds
                ' three conditions.
                lobjClsCon = New ClsConditionBuilder
                ls_SQL = "SELECT seStatus_syscID FROM SubmitExpense " & _
                    " WHERE (seStatus_syscID = " & 4 & _
                    " OR seStatus_syscID = " & 6 & _
                    " OR seStatus_syscID = " & 5 & ")"

                lobjClsCon.BaseQuery = ls_SQL
                lobjClsCon.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                lobjClsCon.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                lobjClsCon.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
                ls_SQL = lobjClsCon.GetQuery
                ds_Stus = clsDataStore.Access.GetSingleValue(ls_SQL)

                ' Uses the same id-to-text mapping as wp_GetExpenseStatus. Because the query
                ' already limits status to 4, 6 or 5, the final else branch is reached only if the
                ' lookup returns some other value.
                If ds_Stus = 4 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"
                ElseIf ds_Stus = 6 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"
                ElseIf ds_Stus = 5 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Rejected"
                Else
                    lblExpStatus.Visible = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lays out every grid by column position, not by name. Each grid's bound columns must
    ''' therefore come in the expected order. For the summary grids, that order is the ID, name and
    ''' hours order created in wp_ProSummary, and the ID column at index 0 is hidden. All displayed
    ''' columns are read-only and left-aligned.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        '' //Summary
        Try

            With grdProjectSummary
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Project Name"
                .Columns(1).Width = 112
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 112
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With


            With grdTaskSummary
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Task Name"
                .Columns(1).Width = 112
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Hours Worked"
                .Columns(2).Width = 112
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' The link grid hides its first two columns and shows path, name and notes in the next
            ' three. These widths add up to 242 pixels.
            With grdLink
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "File Path"
                .Columns(2).Width = 86
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "File Name"
                .Columns(3).Width = 80
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Notes"
                .Columns(4).Width = 76
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' The attachment grid hides its first two columns and shows name and notes, 113 and
            ' 112 pixels wide.
            With grdAttachment
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "File Name"
                .Columns(2).Width = 113
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 112
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' The overtime reason grid hides its first three columns and shows reason, description
            ' and hours spent from positions 3 to 5.
            With grdOTReason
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

            ' Only the expense type, amount and description columns are shown; column 0 is hidden.
            With grdExpense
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

            ' The FTP grid has the same four-column shape as the attachment grid, with widths 110
            ' and 120.
            With grdFTP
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

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Creates new, empty project and task summary tables and binds them to their grids. The fill
    ''' methods call Clear on these tables, so this must run before them. Calling it again replaces
    ''' both tables, and the grids are rebound to the new ones.
    ''' </summary>
    Private Sub wp_ProSummary()

        Try

            odt_ProSummary = New DataTable
            With odt_ProSummary.Columns
                .Add("ProjectID", GetType(Double))
                .Add("ProjectName", GetType(String))
                .Add("TmdNoOfHours", GetType(Double))
            End With
            grdProjectSummary.DataSource = odt_ProSummary

            odt_TaskSummary = New DataTable
            With odt_TaskSummary.Columns
                .Add("TaskID", GetType(Double))
                .Add("TaskName", GetType(String))
                .Add("TmdNoOfHours", GetType(Double))
            End With
            grdTaskSummary.DataSource = odt_TaskSummary


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try



    End Sub


    ''' <summary>
    ''' Rebuilds the project totals from odt_DayTable. A row starts a group only when its ProjectID
    ''' differs from the previous group's id and it is not deleted. The group total is the sum of
    ''' TmdNoOfHours over every non-deleted row with that id, rounded to 2 places. For example, with
    ''' rows for projects 5 (2.5), 5 (1.25), 7 (3) and 5 (0.333), row 0 gives 5 → 4.08 and row 1 is
    ''' skipped. Row 2 gives 7 → 3. Row 3 recomputes project 5 and replaces its earlier row.
    ''' </summary>
    Private Sub wp_FillGridProSummary()

        Dim ldr_TempSel() As DataRow = Nothing
        Dim ldr_OriginalSel() As DataRow = Nothing
        Dim ldr_NewRow As DataRow
        Dim ll_ProID As Double = 0

        Try
            odt_ProSummary.Clear()
            For ll_ct As Integer = 0 To odt_DayTable.Rows.Count - 1
                ' Only the last processed id is compared, so an id that comes back later in the
                ' table is summed again. Because ll_ProID starts at 0, a first row with ProjectID
                ' 0 is skipped.
                If odt_DayTable.Rows(ll_ct).Item("ProjectID") <> ll_ProID AndAlso _
                    odt_DayTable.Rows(ll_ct).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ll_ProID = odt_DayTable.Rows(ll_ct).Item("ProjectID")
                    ' IsDeleted is matched as the text 'FALSE' here and in the Compute filter.
                    ' This is consistent with the ToString.Trim.ToUpper test above.
                    ldr_TempSel = odt_DayTable.Select("ProjectID = " & ll_ProID & " AND IsDeleted = " & "'FALSE'")
                    ldr_OriginalSel = odt_ProSummary.Select("ProjectID = " & ll_ProID)
                    If ldr_TempSel.Length > 0 Then
                        ' An earlier row for the same project is deleted, and AcceptChanges
                        ' removes it from the table. As a result, the project appears only once,
                        ' at the position of its latest recomputation.
                        If ldr_OriginalSel.Length > 0 Then
                            For ll_item As Integer = 0 To ldr_OriginalSel.Length - 1
                                ldr_OriginalSel(ll_item).Delete()
                            Next
                            odt_ProSummary.AcceptChanges()
                        End If
                        ldr_NewRow = odt_ProSummary.NewRow
                        ldr_NewRow("ProjectID") = ldr_TempSel(0).Item("ProjectID")
                        ldr_NewRow("ProjectName") = ldr_TempSel(0).Item("ProjectName")
                        ' Compute uses the same filter that produced ldr_TempSel, which is known
                        ' to be non-empty here, so the sum covers at least one row.
                        ldr_NewRow("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "ProjectID = " & ldr_TempSel(0).Item("ProjectID") & " AND IsDeleted = 'FALSE'")
                        ldr_NewRow("TmdNoOfHours") = System.Math.Round(CDbl(ldr_NewRow("TmdNoOfHours")), 2)
                        ' A project id of 0 gets a row built, but the row is never added to the
                        ' summary table.
                        If ldr_NewRow("ProjectID") <> 0 Then
                            odt_ProSummary.Rows.Add(ldr_NewRow)
                        End If
                        ldr_NewRow = Nothing
                        odt_ProSummary.AcceptChanges()
                    End If
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_TempSel = Nothing
            ldr_OriginalSel = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Builds the task totals the same way wp_FillGridProSummary builds the project totals, using
    ''' TaskID and TaskName. The same rules apply: only adjacent repeats are skipped, later rows
    ''' replace earlier ones, rounding is to 2 places, and id 0 is left out.
    ''' </summary>
    Private Sub wp_FillGridTaskSummary()

        Dim ldr_TempSel() As DataRow = Nothing
        Dim ldr_OriginalSel() As DataRow = Nothing
        Dim ldr_NewRow As DataRow
        Dim ll_TaskID As Double = 0

        Try
            odt_TaskSummary.Clear()
            ' The task id is compared only with the previous group's id. As with projects, a task
            ' that comes back later is recomputed and moved to the end.
            For ll_ct As Integer = 0 To odt_DayTable.Rows.Count - 1
                If odt_DayTable.Rows(ll_ct).Item("TaskID") <> ll_TaskID AndAlso _
                    odt_DayTable.Rows(ll_ct).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ll_TaskID = odt_DayTable.Rows(ll_ct).Item("TaskID")
                    ldr_TempSel = odt_DayTable.Select("TaskID = " & ll_TaskID & " AND IsDeleted='FALSE'")
                    ldr_OriginalSel = odt_TaskSummary.Select("TaskID = " & ll_TaskID)
                    If ldr_TempSel.Length > 0 Then
                        If ldr_OriginalSel.Length > 0 Then
                            For ll_item As Integer = 0 To ldr_OriginalSel.Length - 1
                                ldr_OriginalSel(ll_item).Delete()
                            Next
                            odt_TaskSummary.AcceptChanges()
                        End If
                        ldr_NewRow = odt_TaskSummary.NewRow
                        ldr_NewRow("TaskID") = ldr_TempSel(0).Item("TaskID")
                        ldr_NewRow("TaskName") = ldr_TempSel(0).Item("TaskName")
                        ' The sum uses the same TaskID and 'FALSE' filter as ldr_TempSel, so at
                        ' least one row contributes to it.
                        ldr_NewRow("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "TaskID = " & ldr_TempSel(0).Item("TaskID") & " AND IsDeleted = 'FALSE'")
                        ldr_NewRow("TmdNoOfHours") = System.Math.Round(CDbl(ldr_NewRow("TmdNoOfHours")), 2)
                        If ldr_NewRow("TaskID") <> 0 Then
                            odt_TaskSummary.Rows.Add(ldr_NewRow)
                        End If
                        ldr_NewRow = Nothing
                        odt_TaskSummary.AcceptChanges()
                    End If
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_TempSel = Nothing
            ldr_OriginalSel = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' A profile id of -1 skips the rights check entirely. Any other profile passes 24 and
    ''' wb_Export to gp_CheckModuleRights.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try

            If Not ObjectForm.gl_ProfileID = -1 Then
                gp_CheckModuleRights(24, wb_Export)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Resets the calendar look of wl_Count consecutive days, starting on the 1st of wi_Month in
    ''' wl_Year, to black text with default boldness.
    ''' </summary>
    Private Sub wp_MkBlacktoDate()

        Dim dt As DataTable = New DataTable()
        Dim dr As DataRow

        Try

            Dim dtVal As Date
            ' The first day is assembled as day/month/year text, reformatted as dd-MM-yyyy, and
            ' converted back to Date on each assignment.
            dtVal = 1 & "/" & wi_Month & "/" & wl_Year
            dtVal = Format(dtVal, "dd-MM-yyyy")

            Dim startDate1 As Date = dtVal
            ' The table serves only as a list of dates. With wl_Count = 30, it holds the start day
            ' through the start day plus 29.
            dt.Columns.Add().ColumnName = "Date"
            dt.Columns("Date").DataType = GetType(Date)
            'END add columns 
            'BEGIN add rows 
            For i As Integer = 0 To wl_Count - 1
                dr = dt.NewRow()
                dr("Date") = startDate1.AddDays(i)
                dt.Rows.Add(dr)
            Next
            For Each dr In dt.Rows
                UltraCalendarLook1.GetDayLook(dr("Date"), True).Appearance.ForeColor = Color.Black
                UltraCalendarLook1.GetDayLook(dr("Date"), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Copies FTPEnable into wb_FTP_Enable. wp_CountAtt uses this flag to choose which grids to
    ''' count, so this method has to run before it.
    ''' </summary>
    Private Sub wp_IsFTPEnabled()

        Try

            wb_FTP_Enable = FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try

    End Sub
#End Region

End Class
