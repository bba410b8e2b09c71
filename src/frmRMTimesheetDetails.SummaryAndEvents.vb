' Builds and shows the per-project and per-task hour summaries from the shared day table, and sets
' up the rest of the timesheet details form: export rights, month-view day colours, the FTP flag,
' the overtime reason label and the employee's base hours. It also handles the arrow buttons'
' hover images and selection in the day view. wp_ProSummary must run before either fill routine,
' because it creates the odt_ProSummary and odt_TaskSummary tables that the fill routines clear
' and refill. VB names are case-insensitive, so Odt_ and odt_ spellings refer to the same fields.
' A day-view click stores wl_StaticID and wl_TmdID, which the View Details handler later passes to
' the details dialog.
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Constant Declaration"

    'Object Declaration

    'Normal Variable Declaration


#End Region

#Region "Private Procedures "

    'Fill Task and ProSummary grid in RM Timesheet Detials
    Private Sub wp_ProSummary()
        ' Binding each grid to its own table means later adds and deletes in wp_FillGridProSummary
        ' and wp_FillGridTaskSummary appear in the grids without rebinding. Hours are Double, so
        ' fractional hours sum directly.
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

    'Fill Project Summary
    Private Sub wp_FillGridProSummary()

        Dim Odr_TempRowSummaryCheck As DataRow()
        Dim Odr_TempRowDetailCheck As DataRow()
        ' Holds the last non-deleted ProjectID handled, starting at 0, so leading rows with
        ' ProjectID 0 are skipped before any lookup.
        Dim ld_ProjectID As Double = 0

        Try
            Dim Odr_NewRow As DataRow

            Odt_ProSummary.Clear()

            ' A project is recomputed only when its ID differs from the previous handled row, so
            ' consecutive equal IDs are summed once. With IDs 5,5,7,5, project 5 is built at row
            ' 0, row 1 is skipped, 7 is built at row 2, and at row 3 the existing row for 5 is
            ' deleted and rebuilt, so no duplicate appears.
            For ll_counter As Integer = 0 To (Odt_DayTable.Rows.Count - 1) Step 1
                If Odt_DayTable.Rows(ll_counter)("ProjectID") = ld_ProjectID Then
                Else
                    ' Deleted rows neither produce a summary nor update ld_ProjectID. The text
                    ' test matches a Boolean False, whose ToString is "False", once it is
                    ' upper-cased.
                    If Odt_DayTable.Rows(ll_counter)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                        ld_ProjectID = Odt_DayTable.Rows(ll_counter)("ProjectID")

                        Odr_TempRowSummaryCheck = Odt_DayTable.Select("ProjectID = " & ld_ProjectID & " AND IsDeleted = 'FALSE'")
                        ' Any summary row already present for this project is found here so it can
                        ' be replaced rather than duplicated.
                        Odr_TempRowDetailCheck = Odt_ProSummary.Select("ProjectID = " & ld_ProjectID)


                        If Odr_TempRowSummaryCheck.Length > 0 Then
                            If Odr_TempRowDetailCheck.Length > 0 Then
                                For ll_check As Integer = 0 To Odr_TempRowDetailCheck.Length - 1 Step 1
                                    ' The summary table's rows are all accepted, so Delete only
                                    ' marks them. The following AcceptChanges then removes them
                                    ' from the table and the grid.
                                    Odr_TempRowDetailCheck(ll_check).Delete()
                                Next
                                Odt_ProSummary.AcceptChanges()
                            End If

                            Odr_NewRow = Odt_ProSummary.NewRow()
                            Odr_NewRow("ProjectID") = Odr_TempRowSummaryCheck(0)("ProjectID")
                            Odr_NewRow("ProjectName") = Odr_TempRowSummaryCheck(0)("ProjectName")
                            ' The total covers every non-deleted row of the project, not only the
                            ' current one. For example, 1.333 and 2.5 hours give 3.833, which is
                            ' rounded to 3.83 on the next line.
                            Odr_NewRow("TmdNoOfHours") = Odt_DayTable.Compute("SUM(TmdNoOfHours)", "ProjectID = " & Odr_TempRowSummaryCheck(0)("ProjectID") & " AND IsDeleted = 'FALSE'")
                            'To overcome from the more rounding decimal digit
                            Odr_NewRow("TmdNoOfHours") = Math.Round(CDbl(Odr_NewRow("TmdNoOfHours")), 2)

                            ' A project ID of 0 gets no summary row, though the row is still
                            ' computed.
                            If Odr_NewRow("ProjectID") <> 0 Then
                                Odt_ProSummary.Rows.Add(Odr_NewRow)
                            End If
                            Odr_NewRow = Nothing
                            ' Accepting after each add keeps every summary row Unchanged, which
                            ' the delete-then-accept step above relies on.
                            Odt_ProSummary.AcceptChanges()
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            Odr_TempRowSummaryCheck = Nothing
            Odr_TempRowDetailCheck = Nothing
        End Try
    End Sub

    'Fill Task Summary
    Private Sub wp_FillGridTaskSummary()

        Dim Odr_TempRowSummaryCheck As DataRow()
        Dim Odr_TempRowDetailCheck As DataRow()
        ' Mirrors the project logic keyed on TaskID: starting at 0 skips leading TaskID 0 rows,
        ' and a task met again after a different one has its row deleted and rebuilt.
        Dim ld_TaskID As Double = 0

        Try
            Dim Odr_NewRow As DataRow

            Odt_TaskSummary.Clear()

            For ll_counter As Integer = 0 To (Odt_DayTable.Rows.Count - 1) Step 1
                If Odt_DayTable.Rows(ll_counter)("TaskID") = ld_TaskID Then
                Else
                    If Odt_DayTable.Rows(ll_counter)("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                        ld_TaskID = Odt_DayTable.Rows(ll_counter)("TaskID")

                        Odr_TempRowSummaryCheck = Odt_DayTable.Select("TaskID = " & ld_TaskID & " AND IsDeleted='FALSE'")
                        Odr_TempRowDetailCheck = Odt_TaskSummary.Select("TaskID = " & ld_TaskID)


                        If Odr_TempRowSummaryCheck.Length > 0 Then
                            If Odr_TempRowDetailCheck.Length > 0 Then
                                For ll_check As Integer = 0 To Odr_TempRowDetailCheck.Length - 1 Step 1
                                    Odr_TempRowDetailCheck(ll_check).Delete()
                                Next
                                Odt_TaskSummary.AcceptChanges()
                            End If

                            Odr_NewRow = Odt_TaskSummary.NewRow()
                            Odr_NewRow("TaskID") = Odr_TempRowSummaryCheck(0)("TaskID")
                            Odr_NewRow("TaskName") = Odr_TempRowSummaryCheck(0)("TaskName")
                            ' The task total is summed over all non-deleted rows with this TaskID,
                            ' then rounded to two places. A TaskID of 0 is left out of the grid.
                            Odr_NewRow("TmdNoOfHours") = Odt_DayTable.Compute("SUM(TmdNoOfHours)", "TaskID = " & Odr_TempRowSummaryCheck(0)("TaskID") & " AND IsDeleted = 'FALSE'")

                            'To overcome from the more rounding decimal digit
                            Odr_NewRow("TmdNoOfHours") = Math.Round(CDbl(Odr_NewRow("TmdNoOfHours")), 2)

                            If Odr_NewRow("TaskID") <> 0 Then
                                Odt_TaskSummary.Rows.Add(Odr_NewRow)
                            End If

                            Odr_NewRow = Nothing
                            Odt_TaskSummary.AcceptChanges()
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            Odr_TempRowSummaryCheck = Nothing
            Odr_TempRowDetailCheck = Nothing
        End Try
    End Sub

    'Right for Export
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' With a profile ID of -1 the rights check is skipped, and wb_Export keeps whatever
            ' value it already had.
            If ObjectForm.gl_ProfileID <> -1 Then
                Call modLogin.gp_CheckModuleRights(41, wb_Export)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Making Month day View date color to black
    Private Sub wp_MkBlacktoDate()
        Dim tempappearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Odt_CureentDays As DataTable = New DataTable
        Try
            Dim Odr_NewRow As DataRow
            Dim ld_CurrentDate As Date
            ' The first day of the selected month is built as a day/month/year string. CDate
            ' parses that string using the current culture's date order. The Format round trip
            ' then reparses it to drop any time part.
            ld_CurrentDate = CDate(1 & "/" & wi_Month & "/" & wl_Year)
            ld_CurrentDate = CDate(Format(ld_CurrentDate, "dd-MM-yyyy"))

            Dim ld_date As Date = ld_CurrentDate

            Odt_CureentDays.Columns.Add().ColumnName = "Date"
            Odt_CureentDays.Columns("Date").DataType = GetType(System.DateTime)

            ' One row is added per day from the first of the month. For example, a wl_Count of 30
            ' gives the 1st through the 30th.
            For i As Integer = 0 To wl_Count - 1 Step 1
                Odr_NewRow = Odt_CureentDays.NewRow()
                Odr_NewRow("Date") = ld_date.AddDays(i)
                Odt_CureentDays.Rows.Add(Odr_NewRow)
            Next

            For Each row As DataRow In Odt_CureentDays.Rows
                ' The True argument asks for a day look to be created where none exists yet, so
                ' every listed day is reset to black text with default boldness.
                UltraCalendarLook1.GetDayLook(CDate(row("Date")), True).Appearance.ForeColor = Color.Black
                UltraCalendarLook1.GetDayLook(CDate(row("Date")), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Check if FTP is Enabled
    Private Sub wp_IsFTPEnabled()
        Try
            ' Only copies the shared FTP setting into the form's flag. Other code decides what it
            ' controls.
            wb_FTP_Enable = BasCommon.FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Get OT Reason 
    Private Sub wp_GetOTReason()
        Try
            Dim ls_OTReason As String
            Dim ls_SQL As String = "SELECT usrchild.usrcName FROM OTReasonTimesheet" & _
                          " LEFT JOIN UsrChild" & _
                           " ON  OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID" & _
                          " WHERE tmID = " & wl_TmID

            ' A DBNull result becomes an empty string. If the query returns no row, the value is
            ' Nothing, which VB treats as equal to "", so the label is hidden in both cases.
            ls_OTReason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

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

    'Get Base Hours
    Private Sub wp_GetBaseHours()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID

            ' A NULL base-hours value is stored as 0 rather than raising a conversion error.
            wd_BaseHrs = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), 0, clsDataStore.Access.GetSingleValue(ls_SQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

#End Region

#Region "Event Implementation..."

    ''' <summary>
    ''' Each arrow button shows the orange image while hovered and returns to the green image on
    ''' MouseLeave. The three handler pairs below follow the same pattern.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            btnPrev.BackgroundImage = My.Resources.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseHover
        Try
            btnPreMonth.BackgroundImage = My.Resources.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseLeave
        Try
            btnPreMonth.BackgroundImage = My.Resources.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseHover
        Try
            btnNxtMnth.BackgroundImage = My.Resources.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseLeave
        Try
            btnNxtMnth.BackgroundImage = My.Resources.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Show details of the selected task
    Private Sub tsmiViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewDetails.Click
        ' Created outside the Try so the Finally block can always dispose the dialog, even when
        ' setting it up throws.
        Dim OFrmTime As New frmTimeDetails
        Try
            Dim item As Object

            ' Only the first selected appointment is used. Its DataKey is the day-table key. With
            ' nothing selected, wl_StaticID keeps its previous value, since this handler does not
            ' reset it.
            For Each item In udvDay.CalendarInfo.SelectedAppointments.All
                OAppointment = DirectCast(item, Appointment)
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next item

            With OFrmTime
                .StaticID = wl_StaticID
                ' The dialog gets the same day table object and both calendar views, along with
                ' the detail ID saved by the last day-view click.
                .odt_TimeDetails = odt_DayTable
                .o_Dayview = udvDay
                .o_MonthView = umvmMonth
                .wl_EmployeeID = wl_EmpID
                .TmDetailID = wl_TmdID
                .OTHrs = wd_OThrs
                .RreadOnly = False
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            OFrmTime.Dispose()
        End Try
    End Sub

    Private Sub udvDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udvDay.Click
        ' The arrow cursor is restored after the Try block, so a caught exception still leaves the
        ' normal cursor.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Resetting to 0 makes an empty selection disable View Details instead of keeping an
            ' older appointment's key.
            wl_StaticID = 0

            For Each item As Object In udvDay.CalendarInfo.SelectedAppointments.All
                OAppointment = DirectCast(item, Appointment)
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next item

            If wl_StaticID = 0 Then
                tsmiViewDetails.Enabled = False
            Else
                tsmiViewDetails.Enabled = True
            End If

            Dim Odr_ResultRow As DataRow
            ' Rows.Find needs a primary key on the day table and returns Nothing when no row
            ' matches. IndexOf then gives -1, which ends the handler at the Exit Try below.
            Odr_ResultRow = odt_DayTable.Rows.Find(wl_StaticID)

            Dim li_dayindex As Long = odt_DayTable.Rows.IndexOf(Odr_ResultRow)
            ' The no-task message depends only on the table being empty, not on what was clicked.
            If odt_DayTable.Rows.Count = 0 Then
                MsgBox("Their is no Task!!!", MsgBoxStyle.Information, "TimeTracker")
            End If
            If li_dayindex = -1 Then Exit Try

            ' The detail ID is kept for the View Details dialog, which receives it as TmDetailID.
            wl_TmdID = odt_DayTable.Rows(li_dayindex)("tmdID")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
