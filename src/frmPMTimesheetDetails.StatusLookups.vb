' Fills the side panels of the timesheet details form for the day that is active in the umvmMonth
' calendar: the expense rows and their total, the leave or holiday name, the expense submission
' status, the overtime reason, the attachment count and the base hours. Each routine formats that
' day as yyyy-MM-dd and filters on the form-level wl_EmpID, or on wl_TmID where the timesheet row
' is needed, so these fields must be set before the routines run. Results go to labels and to
' form-level fields such as wl_SEID, wl_LvType, wl_LvID, wl_ExpStsID and wd_BaseHrs. All database
' reads go through clsDataStore.Access. Every routine catches its own exceptions and shows the
' message in a critical message box rather than passing the error on.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form

#Region "declaration"

#End Region


#Region "Procedure"

    ''' <summary>
    ''' Loads the expense detail rows for the active day and employee into grdExpense and totals
    ''' them. When a first expense row exists, it also looks up the SubmitExpense period that covers
    ''' the day and stores that period's id in wl_SEID.
    ''' </summary>
    Private Sub wp_FillGrdExp()
        Dim ldt_Exp As New DataTable
        Dim wl_Expense As Long
        Dim ls_Exp As String
        Dim ld_Row As DataRow
        Dim ld_TotalExp As Double
        Dim lo_Cb As New ClsConditionBuilder

        Try
            Dim ld_Date As String
            ld_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' Expense supplies expDate and empID for the filter, and usrChild supplies the expense
            ' type name, so the columns come back as expID, usrcName, exdAmount and
            ' exdDescription, in the order that wp_AddTableStyles styles grdExpense by index.
            ls_Exp = "SELECT ExpenseDetail.expID,usrChild.usrcName,exdAmount, exdDescription FROM (ExpenseDetail LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)  LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID "
            lo_Cb.BaseQuery = ls_Exp
            lo_Cb.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            lo_Cb.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_Exp = lo_Cb.GetQuery

            clsDataStore.Access.FillStatement(ls_Exp, ldt_Exp)
            grdExpense.DataSource = ldt_Exp

            ' Adds up exdAmount over all returned rows; for example, amounts of 12.5 and 7.5 give
            ' 20, which then becomes the label text.
            For Each ld_Row In ldt_Exp.Rows
                ld_TotalExp += ld_Row("exdAmount")
            Next

            ' The total is written only when rows exist; the zero case is handled by the grid row
            ' count check below.
            If ldt_Exp.Rows.Count > 0 Then
                lblimgExpense.Text = ld_TotalExp
            End If

            If grdExpense.RowCount > 0 Then
                ' Only the expID of the first row is read, and it serves only as a gate: the
                ' submission lookup runs when it is positive.
                wl_Expense = ldt_Exp.Rows(0).Item("expID")
                If wl_Expense > 0 Then
                    lo_Cb = New ClsConditionBuilder
                    ls_Exp = "SELECT SEID FROM SubmitExpense"
                    lo_Cb.BaseQuery = ls_Exp
                    ' The two date conditions select a period whose seFromDate is on or before the
                    ' day and whose seToDate is on or after it, so a period from the 1st to the
                    ' 15th matches the 1st, the 15th and every day between them.
                    lo_Cb.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
                    lo_Cb.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
                    lo_Cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                    ls_Exp = lo_Cb.GetQuery

                    wl_SEID = clsDataStore.Access.GetSingleValue(ls_Exp)
                End If
            Else
                lblimgExpense.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the leave labels for the active day from two sources. First it reads the leave recorded
    ''' on the timesheet row itself. Then it checks for an approved leave request whose date range
    ''' covers the day, and that request's leave name, when one is found, replaces the text in
    ''' lblLeave and lblHoliday.
    ''' </summary>
    Private Sub wp_GetLeaveType()
        Dim ls_Condition As String
        Dim lo_Cb As New ClsConditionBuilder
        Dim ls_Leave As String
        Dim wl_LeaveID As Long
        Dim ld_String As String

        Try
            ' The display label is hidden and lblLeave is cleared first, so a day without leave
            ' does not keep the text left from a previously shown day.
            lblLeaveDisplay.Visible = False

            Dim ld_Date As String
            ld_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            lblLeave.Text = ""

            ls_Condition = "SELECT lvType_SyscID FROM Timesheet  WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            ' IIf evaluates both of its branches, so this query runs twice; a DBNull result
            ' becomes 0. The same pattern is used for lvID below.
            wl_LvType = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Condition)), 0, clsDataStore.Access.GetSingleValue(ls_Condition))


            ls_Condition = "SELECT lvID FROM Timesheet  WHERE tmID = " & wl_TmID & " AND EmpID = " & wl_EmpID
            wl_LvID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Condition)), 0, clsDataStore.Access.GetSingleValue(ls_Condition))

            ' A leave id of 0 means no leave is recorded on the timesheet, so the name lookup and
            ' the label updates are skipped.
            If wl_LvID <> 0 Then
                ls_Condition = "SELECT lvName FROM Leave WHERE lvID = " & wl_LvID
                ls_Leave = clsDataStore.Access.GetSingleValue(ls_Condition)

                ' A timesheet leave whose type is the Holiday member of eSysChild gets "(h)"
                ' appended, so a leave named "Annual" shows as "Annual(h)"; any other type shows
                ' the plain name.
                If wl_LvType = eSysChild.Holiday Then
                    lblLeave.Text = ls_Leave & "(h)"
                    lblLeaveDisplay.Text = ls_Leave & "(h)"
                    lblHoliday.Text = ls_Leave & "(h)"
                    lblHoliday.Visible = True
                Else
                    lblLeave.Text = ls_Leave
                    lblLeaveDisplay.Text = ls_Leave
                    lblHoliday.Text = ls_Leave
                    lblHoliday.Visible = True
                End If
            End If

            ' Looks for a RequestLeave row for this employee whose status is Approved and whose
            ' range runs from rlFromDate to rlToDate around the active day, both ends inclusive.
            ls_Condition = "SELECT rlID FROM RequestLeave"
            lo_Cb.BaseQuery = ls_Condition
            lo_Cb.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            lo_Cb.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            lo_Cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            lo_Cb.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, , True)
            ls_Condition = lo_Cb.GetQuery
            wl_LeaveID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Condition)), 0, clsDataStore.Access.GetSingleValue(ls_Condition))


            ' Looks up the request's leave name through rlType_usrcID joined to Leave.lvID. This
            ' lookup runs even when wl_LeaveID is 0, but its result is used only when a request
            ' was found.
            ls_Condition = "SELECT lvName FROM RequestLeave  LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID " & _
                " WHERE rlID = " & wl_LeaveID
            ld_String = clsDataStore.Access.GetSingleValue(ls_Condition)

            ' An approved request overrides the timesheet-based text in lblLeave and lblHoliday,
            ' while lblLeaveDisplay keeps the value set from the timesheet.
            If wl_LeaveID <> 0 Then
                lblLeave.Text = ld_String
                lblHoliday.Text = ld_String
                lblHoliday.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the attachment count in lblAtt. When FTP is enabled, only the grdFTP rows are counted.
    ''' Otherwise the count is the sum of the attachment and link grids, so 2 attachments and 3
    ''' links give 5.
    ''' </summary>
    Private Sub wp_CountAtt()
        Dim wl_Count As Long
        Try

            ' wb_FTP_Enable is set by wp_IsFTPEnabled, which has to run before this routine for
            ' the FTP branch to be chosen.
            If wb_FTP_Enable = True Then
                wl_Count = grdFTP.RowCount
            Else
                wl_Count = grdAttachment.RowCount + grdLink.RowCount

            End If

            lblAtt.Text = wl_Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the status of the SubmitExpense row whose seDate equals the active day. This differs
    ''' from wp_ExpStsID, which matches a period that spans the day.
    ''' </summary>
    Private Sub wp_GetExpenseStatus()
        Dim lo_Cb As New ClsConditionBuilder
        Dim ls_Sql As String
        Dim ld_Date As String
        Try
            ld_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_Sql = "SELECT seStatus_syscID FROM SubmitExpense"
            lo_Cb.BaseQuery = ls_Sql
            lo_Cb.Add("seDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            lo_Cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ls_Sql = lo_Cb.GetQuery
            ' A DBNull status becomes 0, and 0 falls through to the final Else branch below, which
            ' hides the label.
            wl_ExpStsID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))

            ' Only the Submitted, Approved and Rejected states have a visible label; any other
            ' status id hides it.
            If wl_ExpStsID = eSysChild.Submitted Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Submitted"
            ElseIf wl_ExpStsID = eSysChild.Approved Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Approved"
            ElseIf wl_ExpStsID = eSysChild.Rejected Then
                lblExpStatus.Visible = True
                lblExpStatus.Text = "Rejected"
            Else
                lblExpStatus.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the submission period for this employee that covers the active day and is Submitted,
    ''' Approved or Rejected, stores its seID in the form-level wl_SEID and shows that period's
    ''' status. The local wl_ExpStsID hides the form-level field of the same name, so the status
    ''' read here only drives the label.
    ''' </summary>
    Private Sub wp_ExpStsID()
        Dim ls_Sql As String
        Dim lo_Cb As New ClsConditionBuilder
        Dim ld_Date As String
        Dim wl_ExpStsID As Long
        Try
            ld_Date = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' The fixed WHERE clause limits rows to the three shown statuses, and the builder adds
            ' the employee condition and the date-span conditions to it.
            ls_Sql = "SELECT seID FROM SubmitExpense " & _
            " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & " OR seStatus_syscID = " & eSysChild.Rejected & ")"
            lo_Cb.BaseQuery = ls_Sql
            lo_Cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            lo_Cb.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            lo_Cb.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
            ls_Sql = lo_Cb.GetQuery
            wl_SEID = clsDataStore.Access.GetSingleValue(ls_Sql)

            ' When no period matches, wl_SEID is 0 and lblExpStatus is left exactly as it was
            ' before this call.
            If wl_SEID <> 0 Then

                lo_Cb = New ClsConditionBuilder

                ' This query repeats the same filters as the seID query, so it reads the status of
                ' the period that was just found.
                ls_Sql = "SELECT seStatus_syscID FROM SubmitExpense " & _
                " WHERE (seStatus_syscID = " & eSysChild.Submitted & " OR seStatus_syscID = " & eSysChild.Approved & " OR seStatus_syscID = " & eSysChild.Rejected & ")"

                lo_Cb.BaseQuery = ls_Sql
                lo_Cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                lo_Cb.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
                lo_Cb.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ld_Date, , True)
                ls_Sql = lo_Cb.GetQuery

                wl_ExpStsID = clsDataStore.Access.GetSingleValue(ls_Sql)

                If wl_ExpStsID = eSysChild.Submitted Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"
                ElseIf wl_ExpStsID = eSysChild.Approved Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"
                ElseIf wl_ExpStsID = eSysChild.Rejected Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Rejected"
                Else
                    lblExpStatus.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Sets headers, widths, read-only state and alignment by column index on every summary and
    ''' attachment grid. Each grid must already be bound to a source with at least the indexed
    ''' columns, otherwise the index access throws and the error is shown in the message box.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try

            ' Column 0 is the hidden ProjectID, and columns 1 and 2 are ProjectName and
            ' TmdNoOfHours, in the order built by wp_ProSummary.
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

            ' Uses the same layout as the project grid, over the TaskID, TaskName and TmdNoOfHours
            ' columns from wp_ProSummary.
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
            ' The first two columns of the link grid are hidden, and the remaining three show the
            ' path, the file name and the notes.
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


            ' The first three overtime reason columns are hidden, and only the reason, description
            ' and hours columns are shown.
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

            ' Follows the column order of the wp_FillGrdExp query: expID is hidden, then the type
            ' name, the amount and the description.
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

            ' Has the same layout as grdAttachment, with two hidden columns followed by the file
            ' name and the notes.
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Creates new, empty project and task summary tables and binds them to their grids, replacing
    ''' any tables that were bound before. The ids are typed as Double here.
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' The module rights check runs only when gl_ProfileID is not -1, and it is made for the
    ''' TimesheetCalendar module with wb_Export passed in.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                gp_CheckModuleRights(eModulesName.TimesheetCalendar, wb_Export)
                If wb_Export = False Then
                ElseIf wb_Export = True Then
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list of wl_Count consecutive dates starting at the 1st of wi_Month in wl_Year, then
    ''' resets each of those days in UltraCalendarLook1 to black text with default boldness. For
    ''' example, a wl_Count of 30 covers day 1 through day 30.
    ''' </summary>
    Private Sub wp_MkBlacktoDate()
        Dim ld_Date As Date
        Dim ld_Row As DataRow
        Dim ldt_String As New DataTable
        Dim li_i As Integer
        Dim ld_ToDate As Date
        Dim lR_Row As DataRow

        Try
            Dim ls_Date As String
            ' The string "1/month/year" is converted by CDate, which reads the day and month order
            ' from the current culture.
            ls_Date = 1 & "/" & wi_Month & "/" & wl_Year
            ld_Date = CDate(ls_Date)
            ld_Date = Format(ld_Date, "dd-MM-yyyy")
            ld_ToDate = ld_Date

            ldt_String.Columns.Add().ColumnName = "Date"
            ldt_String.Columns("Date").DataType = GetType(Date)
            For li_i = 0 To wl_Count - 1
                lR_Row = ldt_String.NewRow
                ' Each row is the start date plus li_i days, so li_i = 0 is the 1st and li_i =
                ' wl_Count - 1 is the last day.
                lR_Row("Date") = ld_ToDate.AddDays(li_i)
                ldt_String.Rows.Add(lR_Row)
            Next

            For Each ld_Row In ldt_String.Rows
                UltraCalendarLook1.GetDayLook(ld_Row("Date"), True).Appearance.ForeColor = Color.Black
                UltraCalendarLook1.GetDayLook(ld_Row("Date"), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    'Check whether FTP is enabled.
    Private Sub wp_IsFTPEnabled()
        Try
            ' Copies FTPEnable into wb_FTP_Enable, which wp_CountAtt reads to choose which grids
            ' to count.
            wb_FTP_Enable = FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the overtime reason name recorded for the timesheet wl_TmID, resolved through the
    ''' UsrChild join. An empty or DBNull result hides lblOvertimeReason instead of showing an empty
    ''' label.
    ''' </summary>
    Private Sub wp_GetOTReason()
        Dim ls_Condition As String
        Dim ls_OTReason As String
        Try
            ls_Condition = "SELECT usrchild.usrcName FROM OTReasonTimesheet" & _
                            " LEFT JOIN UsrChild ON  OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID" & _
                            " WHERE tmID = " & wl_TmID
            ls_OTReason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Condition)), "", clsDataStore.Access.GetSingleValue(ls_Condition))

            If ls_OTReason <> "" Then
                lblOvertimeReason.Visible = True
                lblOvertimeReason.Text = "OT Reason : " & ls_OTReason
            Else
                lblOvertimeReason.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the employee's empbasehrs into wd_BaseHrs, with 0 used when the column is DBNull.
    ''' </summary>
    Private Sub wp_GetBaseHours()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID
            wd_BaseHrs = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), 0, clsDataStore.Access.GetSingleValue(ls_Sql))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

#End Region

#Region "Events"


    ''' <summary>
    ''' Hovering over the previous button swaps its image to orange_left, and btnPrev_MouseLeave
    ''' restores green_left.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            btnPrev.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Hovering over the next button swaps its image to orange_right.
    ''' </summary>
    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ApplicationName)
        End Try
    End Sub

#End Region

End Class
