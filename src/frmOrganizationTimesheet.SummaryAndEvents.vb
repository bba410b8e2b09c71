' Builds the per-project and per-task hour summaries from the day's entries in odt_DayTable, sets
' the toolbar rights, resets the calendar day looks for the month, and reads the overtime reason
' and base hours from the database. It also handles the navigation-button hover images, day-view
' clicks and the view-details menu. wp_ProSummary must run before the two fill methods, because it
' creates and binds the summary tables they clear and refill. udvDay_Click stores the selected
' appointment's key and matching tmdID in wl_StaticID and wl_TmdID, which tsmiViewDetails_Click
' then hands to frmTimeDetails. Every method catches its own exceptions and shows them in a
' message box.
Partial Public Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' DataKey of the first selected day-view appointment, looked up as the primary key of
    ''' odt_DayTable; 0 means nothing is selected.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' tmdID of the odt_DayTable row for wl_StaticID; it is only overwritten when that row is
    ''' found, so otherwise it keeps its earlier value.
    ''' </summary>
    Private wl_TmdID As Long
    Private OAppointment As Infragistics.Win.UltraWinSchedule.Appointment

    ''' <summary>
    ''' Passed to gp_CheckModuleRights and read straight after it to decide which toolbar items are
    ''' enabled.
    ''' </summary>
    Private wb_Add, wb_Modify As Boolean

    ''' <summary>
    ''' Creates new, empty summary tables on each call and rebinds the grids to them, so any earlier
    ''' summary data is dropped; the fill methods call Clear on these tables and need them to exist.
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
    ''' Walks odt_DayTable and, for each non-deleted row whose ProjectID differs from the last one
    ''' handled, sums all non-deleted hours for that project. Only back-to-back repeats are skipped,
    ''' so a project that reappears is summed again; the old row is deleted first so it appears
    ''' once. Example: IDs 5,5,7,5 with hours 1.25,2,3,0.5 give 5 at i=0 (3.75), skip i=1, 7 (3),
    ''' then 5 again, rebuilt as 3.75.
    ''' </summary>
    Private Sub wp_FillGridProSummary()
        Dim ltRow1(), ltRow2() As DataRow
        Dim lt_ProRow As DataRow
        Dim ld_PreviousProId As Double = 0D

        Try
            odt_ProSummary.Clear()
            Dim i, j As Integer
            For i = 0 To odt_DayTable.Rows.Count - 1
                ' Because ld_PreviousProId starts at 0, leading rows with ProjectID 0 fail this
                ' test and are never summed.
                If odt_DayTable.Rows(i).Item("ProjectID") <> ld_PreviousProId _
                    AndAlso odt_DayTable.Rows(i).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ld_PreviousProId = odt_DayTable.Rows(i).Item("ProjectID")
                    ltRow2 = odt_DayTable.Select("ProjectID = " & ld_PreviousProId & " AND IsDeleted = 'FALSE'")
                    ltRow1 = odt_ProSummary.Select("ProjectID = " & ld_PreviousProId)
                    If ltRow2.Length > 0 Then
                        If ltRow1.Length > 0 Then
                            For j = 0 To ltRow1.Length - 1
                                ' Rows taken from Select are already accepted, so Delete only
                                ' marks them; the AcceptChanges call below is what removes them
                                ' before the new row is added.
                                ltRow1(j).Delete()
                            Next j
                            odt_ProSummary.AcceptChanges()
                        End If
                        lt_ProRow = odt_ProSummary.NewRow
                        lt_ProRow.Item("ProjectID") = ltRow2(0).Item("ProjectID")
                        lt_ProRow.Item("ProjectName") = ltRow2(0).Item("ProjectName")
                        ' Uses the same filter as ltRow2, so at least one row is counted; the sum
                        ' is then rounded to two places, e.g. 7.456 becomes 7.46.
                        lt_ProRow.Item("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "ProjectID = " & ltRow2(0).Item("ProjectID") & " AND IsDeleted = 'FALSE'")
                        lt_ProRow.Item("TmdNoOfHours") = Math.Round(CDbl(lt_ProRow.Item("TmdNoOfHours")), 2)
                        If lt_ProRow.Item("ProjectID") <> 0 Then
                            'Do not Show Average Time Projectwise
                            odt_ProSummary.Rows.Add(lt_ProRow)
                        End If
                        lt_ProRow = Nothing

                        ' Commits the new row so a later Delete on it is handled like the old rows
                        ' above.
                        odt_ProSummary.AcceptChanges()
                    End If
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ltRow1 = Nothing
            ltRow2 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same walk as wp_FillGridProSummary, grouped by TaskID instead of ProjectID: repeated task
    ''' IDs are rebuilt, and task 0 is left out of the grid.
    ''' </summary>
    Private Sub wp_FillGridTaskSummary()
        Dim ltRow1(), ltRow2() As DataRow
        Dim ltTaskSummaryRow As DataRow
        Dim ld_PreviousTaskID As Double = 0D

        Try
            odt_TaskSummary.Clear()
            Dim i, j As Integer
            For i = 0 To odt_DayTable.Rows.Count - 1
                If odt_DayTable.Rows(i).Item("TaskID") <> ld_PreviousTaskID _
                    AndAlso odt_DayTable.Rows(i).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ld_PreviousTaskID = odt_DayTable.Rows(i).Item("TaskID")
                    ltRow2 = odt_DayTable.Select("TaskID = " & ld_PreviousTaskID & " AND IsDeleted='FALSE'")
                    ltRow1 = odt_TaskSummary.Select("TaskID = " & ld_PreviousTaskID)
                    If ltRow2.Length > 0 Then
                        If ltRow1.Length > 0 Then
                            For j = 0 To ltRow1.Length - 1
                                ltRow1(j).Delete()
                            Next j
                            odt_TaskSummary.AcceptChanges()
                        End If

                        ltTaskSummaryRow = odt_TaskSummary.NewRow
                        ltTaskSummaryRow.Item("TaskID") = ltRow2(0).Item("TaskID")
                        ltTaskSummaryRow.Item("TaskName") = ltRow2(0).Item("TaskName")
                        ' Sum of all non-deleted hours for this task, rounded on the next line to
                        ' two decimal places.
                        ltTaskSummaryRow.Item("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "TaskID = " & ltRow2(0).Item("TaskID") & " AND IsDeleted = 'FALSE'")
                        ltTaskSummaryRow.Item("TmdNoOfHours") = Math.Round(CDbl(ltTaskSummaryRow.Item("TmdNoOfHours")), 2)
                        If ltTaskSummaryRow.Item("TaskID") <> 0 Then
                            'Do not Show Average Time Taskwise
                            odt_TaskSummary.Rows.Add(ltTaskSummaryRow)
                        End If
                        ltTaskSummaryRow = Nothing

                        odt_TaskSummary.AcceptChanges()
                    End If
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ltRow1 = Nothing
            ltRow2 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Only runs the rights check when gl_ProfileID is not -1; otherwise the toolbar keeps its
    ''' current state. Tracing all four add/modify cases, items 0 and 2 both end up enabled exactly
    ''' when wb_Add is True, since the second block never changes item 2 from what the first block
    ''' set.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                gp_CheckModuleRights(18, wb_Add, wb_Modify)
                If wb_Add = False Then
                    tsOrgTimesheet.Items(0).Enabled = False
                    tsOrgTimesheet.Items(2).Enabled = False

                ElseIf wb_Add = True Then
                    tsOrgTimesheet.Items(0).Enabled = True
                    tsOrgTimesheet.Items(2).Enabled = True
                End If

                If wb_Modify = False And wb_Add = False Then
                    tsOrgTimesheet.Items(2).Enabled = False

                ElseIf wb_Modify = True And wb_Add = True Then
                    tsOrgTimesheet.Items(2).Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets wl_Count consecutive days, starting at the first of wi_Month in wl_Year, to black,
    ''' non-forced-bold text in UltraCalendarLook1. The temporary table only holds the list of
    ''' dates.
    ''' </summary>
    Private Sub wp_MkBlacktoDate()
        Dim lo_TempDT As New DataTable
        Try

            ' Built as day/month/year text, so CDate's reading of it depends on the current
            ' culture's date order.
            Dim ls_StrToDate As String = 1 & "/" & wi_Month & "/" & wl_Year
            With lo_TempDT

                Dim ltr_TempRow As DataRow
                Dim ls_Temp As Date
                Dim ld_Start_Date As Date = CDate(ls_StrToDate)

                ' Format returns text, which is converted back to a Date when assigned to ls_Temp.
                ls_Temp = Format(CDate(ld_Start_Date), "dd-MM-yyyy")

                With lo_TempDT.Columns
                    .Add().ColumnName = "Date"
                    .Item("Date").DataType = GetType(Date)
                End With
                Dim i As Integer
                For i = 0 To wl_Count - 1

                    ltr_TempRow = lo_TempDT.NewRow()
                    ' Day i is the start date plus i days, so i=0 is the first of the month and
                    ' i=wl_Count-1 the last day reset; a wl_Count of 0 adds no rows.
                    ltr_TempRow("Date") = ls_Temp.AddDays(i)

                    lo_TempDT.Rows.Add(ltr_TempRow)
                Next

                Dim ltr_Row As DataRow

                For Each ltr_Row In lo_TempDT.Rows
                    UltraCalendarLook1.GetDayLook(CDate(ltr_Row("Date")), True).Appearance.ForeColor = Color.Black
                    UltraCalendarLook1.GetDayLook(CDate(ltr_Row("Date")), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default
                Next

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Copies BasCommon.FTPEnable into wb_FTP_Enable.
    ''' </summary>
    Private Sub wp_IsFTPEnabled()
        Try
            wb_FTP_Enable = BasCommon.FTPEnable

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Looks up the overtime reason name linked to timesheet wl_TmID. IIf evaluates both branches,
    ''' so the query runs twice; DBNull becomes "", and an empty result hides the label.
    ''' </summary>
    Private Sub wp_GetOTReason()
        Dim ls_SQL, ls_OTReason As String
        Try

            ls_SQL = "SELECT usrchild.usrcName FROM OTReasonTimesheet LEFT JOIN UsrChild ON  " & _
                     "OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID WHERE tmID = " & wl_TmID
            ls_OTReason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            ' A Nothing string also compares equal to "" in VB, so a Nothing result hides the
            ' label too.
            If ls_OTReason <> "" Then
                lblOvertimeReason.Visible = True
                lblOvertimeReason.Text = "OT Reason : " & ls_OTReason
            Else
                lblOvertimeReason.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the employee's base hours into wd_BaseHrs, using 0 when the column is DBNull; IIf runs
    ''' the query twice.
    ''' </summary>
    Private Sub wp_GetBaseHours()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID
            wd_BaseHrs = IIf(IsDBNull((clsDataStore.Access.GetSingleValue(ls_SQL))), 0, (clsDataStore.Access.GetSingleValue(ls_SQL)))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ls_SQL = Nothing
        End Try
    End Sub

#Region "Control Events"
    ''' <summary>
    ''' The four navigation buttons show the orange image while the pointer hovers and the green one
    ''' after it leaves, using left images for the previous buttons and right images for the next
    ''' buttons.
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

    Private Sub btnPreMonth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseHover
        Try
            btnPreMonth.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseLeave
        Try
            btnPreMonth.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseHover
        Try
            btnNxtMnth.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseLeave
        Try
            btnNxtMnth.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Uses only the first selected appointment. Unlike udvDay_Click, it does not reset
    ''' wl_StaticID, so with no selection the last key stays. wl_TmdID comes from the last day-view
    ''' click. The dialog is modal and is disposed in Finally whether or not it fails.
    ''' </summary>
    Private Sub tsmiViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewDetails.Click
        Dim obj_TimeDetails As New frmTimeDetails
        Try
            Dim lo_SelObj As Object
            For Each lo_SelObj In udvDay.CalendarInfo.SelectedAppointments.All
                OAppointment = lo_SelObj
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next

            With obj_TimeDetails
                .StaticID = wl_StaticID
                .odt_TimeDetails = odt_DayTable
                .o_Dayview = udvDay
                .o_MonthView = umvmMonth
                .wl_EmployeeID = wl_EmpID
                .TmDetailID = wl_TmdID
                .OTHrs = wd_OThrs
                ' Opens the details form in editable mode.
                .RreadOnly = False
                .ShowDialog()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            obj_TimeDetails.Dispose()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Resets the selection to 0, then takes the first selected appointment's key, and enables View
    ''' Details only when that key is nonzero.
    ''' </summary>
    Private Sub udvDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles udvDay.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Row As DataRow
        Try

            wl_StaticID = 0
            Dim lo_SelObj As Object
            For Each lo_SelObj In udvDay.CalendarInfo.SelectedAppointments.All
                OAppointment = lo_SelObj
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next

            If wl_StaticID = 0 Then
                tsmiViewDetails.Enabled = False
            Else
                tsmiViewDetails.Enabled = True
            End If

            Dim ll_TempID As Long
            ' Find needs a primary key on odt_DayTable; a missing key returns Nothing, which
            ' IndexOf reports as -1, so wl_TmdID is left unchanged.
            lo_Row = odt_DayTable.Rows.Find(wl_StaticID)
            ll_TempID = odt_DayTable.Rows.IndexOf(lo_Row)

            If ll_TempID <> -1 Then
                wl_TmdID = odt_DayTable.Rows(ll_TempID)("tmdID")
            End If
            ' Checked after the lookup, so an empty day table still goes through the selection
            ' steps above before the message is shown.
            If odt_DayTable.Rows.Count = 0 Then
                MsgBox("Their is no Task!", MsgBoxStyle.Information, "TimeTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
        ' Sits after the Try block, so the cursor is restored even when an exception was caught
        ' and shown.
        Me.Cursor = Cursors.Arrow
    End Sub


#Region "Controls"

#End Region

End Class
