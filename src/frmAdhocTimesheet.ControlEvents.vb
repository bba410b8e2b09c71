' Loads per-timesheet and per-employee values from the database into the form, swaps navigation
' button images on hover, and tracks which day-view appointment is selected. wp_GetOTReason reads
' wl_TmID and wp_GetBaseHours reads wl_EmpID, so those fields must be set before either runs.
' udvDay_Click stores the selected appointment's DataKey in wl_StaticID and looks it up in
' odt_DayTable to set wl_TmdID. tsmiViewDetails_Click then hands these shared fields, the table
' and both calendar views to a frmTimeDetails dialog. Exceptions raised inside each Try block are
' shown in a message box and not rethrown.
Option Explicit On

Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form

    Implements ITransaction

#Region "Methods"


    Private Sub wp_GetOTReason()
        Try
            Dim S_QUERY As String
            Dim wstr_OTREason As String

            ' The LEFT JOIN maps the timesheet's reason row to a UsrChild name, so a reason with
            ' no matching UsrChild row yields a null name.
            S_QUERY = "SELECT usrchild.usrcName FROM OTReasonTimesheet " & _
                      "LEFT JOIN UsrChild ON  OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID " & _
                      "WHERE tmID = " & wl_TmID
            ' A database null becomes an empty string, which the test below treats as no reason.
            wstr_OTREason = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(S_QUERY)), "", clsDataStore.Access.GetSingleValue(S_QUERY))


            ' Hiding the label on an empty reason keeps text from an earlier timesheet from
            ' staying visible.
            If wstr_OTREason <> "" Then
                lblOvertimeReason.Visible = True
                lblOvertimeReason.Text = "OT Reason : " & wstr_OTREason
            Else
                lblOvertimeReason.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_GetBaseHours()
        Dim strSQL As String
        Try
            strSQL = "SELECT empbasehrs FROM Employee WHERE empID = " & wl_EmpID
            ' A null base-hours column is stored as 0 in wd_BaseHrs.
            wd_BaseHrs = IIf(IsDBNull(clsDataStore.Access.GetSingleValue((strSQL))), 0, clsDataStore.Access.GetSingleValue(strSQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            strSQL = Nothing
        End Try
    End Sub 'wp_GetBaseHours


    ''' <summary>
    ''' Each navigation button shows its orange image while hovered and its green image on leave,
    ''' with left images for the previous buttons and right images for the next buttons.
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

    Private Sub btnPreMonth_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseHover
        Try
            btnPreMonth.BackgroundImage = My.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseLeave
        Try
            btnPreMonth.BackgroundImage = My.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseHover
        Try
            btnNxtMnth.BackgroundImage = My.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseLeave
        Try
            btnNxtMnth.BackgroundImage = My.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub tsmiViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewDetails.Click


        Dim ofrmTimeDetails As New frmTimeDetails


        Try

            ' Only the first selected appointment is used. With nothing selected, wl_StaticID
            ' keeps whatever value it already held.
            For Each OAppointment In udvDay.CalendarInfo.SelectedAppointments.All
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next

            ' ShowDialog blocks until the user closes the dialog, which is given the form's own
            ' table and view objects rather than new ones.
            With ofrmTimeDetails
                .StaticID = wl_StaticID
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
            ' Disposal happens whether the dialog closed normally or an exception was caught.
            ofrmTimeDetails.Dispose()
        End Try


    End Sub

    Private Sub udvDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udvDay.Click
        Me.Cursor = Cursors.WaitCursor
        Dim orow As DataRow
        Dim l_Index As Long
        Try


            ' Resetting to 0 means an empty selection disables the details menu item instead of
            ' reusing the last key.
            wl_StaticID = 0
            For Each OAppointment In udvDay.CalendarInfo.SelectedAppointments.All
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next

            If wl_StaticID = 0 Then
                tsmiViewDetails.Enabled = False
            Else
                tsmiViewDetails.Enabled = True
            End If

            ' Find searches the table's primary key. With no match, orow is Nothing and IndexOf
            ' returns -1. For example, DataKey 42 found at position 3 sets wl_TmdID from row 3's
            ' tmdID.
            orow = odt_DayTable.Rows.Find(wl_StaticID)
            l_Index = odt_DayTable.Rows.IndexOf(orow)

            ' An index of -1 leaves wl_TmdID holding the previously clicked entry's value. The cursor is
            ' still restored, because that line sits after End Try.
            If l_Index <> -1 Then wl_TmdID = odt_DayTable.Rows(l_Index).Item("tmdID")


            ' This check runs on every click, so clicking an empty day view always shows the
            ' message.
            If odt_DayTable.Rows.Count = 0 Then
                MsgBox("Their is no Task!", MsgBoxStyle.Information, "TimeTracker")
            Else

            End If


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' The cursor is reset here, after End Try, so it returns to the arrow even when an
        ' exception was caught.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
