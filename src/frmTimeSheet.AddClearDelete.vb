Imports System.Data.SqlClient
Imports System.Windows.Forms.ToolBar
Imports ZipHelper
Imports Infragistics.Win
Imports Microsoft.Office.Interop
Imports clsDataStore.DataStore
Imports TimeTracker.clsDataStore.Access


Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)

    ''' <summary>
    ''' Exposes wl_ModID for reading and writing.
    ''' </summary>
    Public Property LoadDailyTimesheet() As Long
        Get
            Return wl_ModID
        End Get
        Set(value As Long)
            wl_ModID = value
        End Set
    End Property

    ''' <summary>
    ''' frmTimeSheet_Load reads this value. FromMonthView opens the form on the day chosen in the
    ''' month view, and any other value opens it on today.
    ''' </summary>
    Friend Property LoadForm() As eLoadType
        Get
            Return _LoadForm
        End Get
        Set(value As eLoadType)
            _LoadForm = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

    ''' <summary>
    ''' Saves the day as a new Timesheet header plus one TimesheetDetail row for each new, undeleted
    ''' row of odt_DayTable, all in one transaction, and then reloads the day view.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim dblOTHrs As Double
        Dim dblTotHrs As Double
        Dim strDate As String
        Dim strSQL As String
        Dim strnotes As String
        Dim Transact As New Transaction

        Try
            ' The active day is wrapped in quotes as a yyyy-MM-dd literal, ready to concatenate
            ' into the statement.
            strDate = "'" + Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd") + "'"

            ' Compute returns DBNull when no row matches, which is read as 0. IIf evaluates both
            ' arguments, so the sum runs twice. Rows flagged as deleted are left out of the total.
            dblTotHrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE"))

            ' Overtime is the part of the total above wd_BaseHrs. For example, a total of 9.5 with
            ' a base of 8 gives 1.5. Otherwise it stays 0.
            If dblTotHrs > wd_BaseHrs Then
                dblOTHrs = Math.Round(dblTotHrs - wd_BaseHrs, 2)
            End If

            If Trim(uteNotes.Text) = "" Then
                strnotes = ""
            Else
                ' Single quotes are doubled so a quote in the notes cannot end the SQL string
                ' literal early.
                strnotes = Trim(uteNotes.Text.Replace("'", "''"))
            End If

            Transact.BeginTransaction()

            ' InvariantCulture keeps the decimal point as a period, so 1.5 is written as 1.5 and
            ' not 1,5 under other regional settings.
            strSQL = "INSERT INTO Timesheet(tmDate,tmOTHours,tmNoOfHours,empID,tmNotes)" & _
                    " VALUES(" & strDate & "," & dblOTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & dblTotHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ObjectForm.gl_EmpID & ",'" & strnotes & "')"
            ' The value returned by InsertStatement becomes wl_TmID, and each detail row below is
            ' linked to the header through it.
            wl_TmID = Transact.InsertStatement(strSQL)

            For Each odr_Row As DataRow In odt_DayTable.Rows
                ' A TmID of 0 marks a row not yet saved. True.Equals treats False or DBNull as not
                ' deleted.
                If odr_Row.Item("TmID") = 0 AndAlso Not True.Equals(odr_Row.Item("IsDeleted")) Then
                    strSQL = " INSERT INTO TimeSheetDetail(tmID,PMID,WMID,tsID,stsID,TmdFromTime, TmdToTime,TmdNoOfHours,tmdtNotes)" & _
                             " VALUES(" & wl_TmID & "," & odr_Row.Item("ProjectID") & "," & "" & odr_Row.Item("WorkID") & "," & odr_Row.Item("TaskID") & "," & "" & odr_Row.Item("SubTaskID") & "," & "'" & FormatDateTime(odr_Row.Item("FromTime"), DateFormat.ShortTime) & "'," & "'" & FormatDateTime(odr_Row.Item("ToTime"), DateFormat.ShortTime) & "'," & "" & CDbl(odr_Row.Item("TmdNoOfHours")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & odr_Row.Item("tmdtNotes").ToString().Replace("'", "''") & "')"

                    Transact.InsertStatement(strSQL)
                End If
            Next
            ' The commit comes only after every detail insert, so a failure anywhere also undoes
            ' the header insert in the Catch.
            Transact.CommitTransaction()
            MsgBox("Record Saved!", MsgBoxStyle.Information, "TimeTracker")

            ' The appointments and day table are emptied before wp_Retrieve reloads them,
            ' otherwise entries would appear twice.
            udvDay.CalendarInfo.Appointments.Clear()
            odt_DayTable.Clear()
            wp_Retrieve()
            wp_AddTableStyles()

        Catch ex As Exception
            Transact.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The day table and the day view are cleared in every case. Edition 8 clears only the project
    ''' summary, while other editions also reset the notes, the hour labels and the task summary.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            odt_DayTable.Clear()

            If lg_Edition = 8 Then
                odt_ProSummary.Clear()
            Else
                uteNotes.Text = ""
                lblTotal.Text = "Total hrs   0"
                llOtHrs.Text = "OT hrs      0"
                odt_ProSummary.Clear()
                odt_TaskSummary.Clear()
            End If
            udvDay.CalendarInfo.Appointments.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected entry (wl_TmdID) and its link, attachment and FTP rows, then
    ''' recalculates the day's total and overtime in the header and the overtime reason.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim strSQL As String
        Dim dblTotHrs As Double
        Dim dblOTHrs As Double

        Dim Transact As New Transaction

        Try

            ' Statuses 4 and 6 block changes, matching the Submitted and Approved message.
            If wl_StatusID = 4 Or wl_StatusID = 6 Then
                MsgBox("Timesheet is already Submitted/Approved, hence cannot be modified", MsgBoxStyle.Critical, "TimeTracker")
            ElseIf wl_StaticID = 0 Then
                MsgBox("Please select a record to delete!", MsgBoxStyle.Exclamation, "TimeTracker")
            Else
                If MessageBox.Show("Are you sure you want to delete this Task ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If wf_CheckCanDelete() Then
                        Transact.BeginTransaction()

                        ' The child rows are deleted before the TimesheetDetail row they refer to.
                        strSQL = "DELETE FROM LinkTimesheetDetail WHERE tmdID = " & wl_TmdID
                        Transact.DeleteStatement(strSQL)

                        strSQL = "DELETE FROM AttachmentTimesheetDetail WHERE tmdID = " & wl_TmdID
                        Transact.DeleteStatement(strSQL)

                        strSQL = "DELETE FROM FTPTimesheetDetail WHERE tmdID = " & wl_TmdID
                        Transact.DeleteStatement(strSQL)

                        strSQL = "DELETE FROM TimesheetDetail WHERE tmdID = " & wl_TmdID
                        Transact.DeleteStatement(strSQL)

                        ' wd_NoofHrs is 0 for tasks not counted in working hours. Example: total
                        ' 10, entry 1.5, base 8 gives total 8.5 and overtime 0.5. An entry of 3
                        ' gives total 7 and overtime -1, which is clamped to 0, and the day's
                        ' overtime reasons are deleted.
                        dblTotHrs = Math.Round(wd_TotNoOfhrs - wd_NoofHrs, 2)
                        dblOTHrs = Math.Round(dblTotHrs - wd_BaseHrs, 2)

                        If dblOTHrs <= 0 Then
                            dblOTHrs = 0
                            llOtHrs.Text = "OT hrs      0"
                            lblOvertimeReason.Visible = False

                            strSQL = "DELETE FROM OTReasonTimesheet WHERE tmID = " & wl_TmID
                            Transact.DeleteStatement(strSQL)
                        Else
                            strSQL = "UPDATE OTReasonTimesheet SET  ortHours = " & dblOTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE tmID = " & wl_TmID
                            Transact.UpdateStatement(strSQL)
                        End If

                        strSQL = "UPDATE Timesheet SET tmOTHours = " & dblOTHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", tmNoOfHours = " & dblTotHrs.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE tmID = " & wl_TmID
                        Transact.UpdateStatement(strSQL)

                        ' wp_DeleteDMS rethrows any error, so a failed folder delete rolls back
                        ' the database changes above.
                        wp_DeleteDMS()
                        Transact.CommitTransaction()
                        ' The cached totals are updated only after the commit, so they match what
                        ' was saved.
                        wd_TotNoOfhrs = dblTotHrs
                        wd_OThrs = dblOTHrs

                        wp_Retrieve()
                        ' The day was reloaded with nothing selected, so the selection-based
                        ' commands are switched off.
                        wl_StaticID = 0
                        tsmEdit.Enabled = False
                        tsmDelete.Enabled = False
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                        tsmOpenAtt.Visible = False
                        wp_FillRecentTask()
                        wp_Appearance()
                        wp_AddTableStyles()

                    Else
                        MsgBox("Task cannot be deleted" & vbCrLf & "Task already in used", MsgBoxStyle.Critical, "TimeTracker")
                    End If
                End If
            End If

        Catch ex As Exception
            Transact.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally

        End Try

    End Sub

End Class
