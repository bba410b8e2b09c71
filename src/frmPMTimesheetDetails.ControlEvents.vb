' Handles control events for the timesheet details form: hovering over or leaving the navigation
' buttons swaps their background between orange and green arrow images, a click on the day view
' records the selected appointment and its timesheet-detail row, and the View Details menu item
' opens a detail dialog for that appointment. The click handler sets the shared fields wl_StaticID
' and wl_TmdID, which the menu handler later passes to the dialog with the day table, both views,
' the employee ID and the overtime hours. Each handler shows any exception in a message box
' instead of letting it propagate.
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Mouse Events"

    ''' <summary>
    ''' Restores the green arrow once the pointer leaves; orange marks the hover state.
    ''' </summary>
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

#End Region

#Region "View details"
    Private Sub tsmiViewDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiViewDetails.Click
        Dim ofrmtimedeatils As New frmTimeDetails
        Try
            Dim SelectedActivity As Object
            ' Only the first selected appointment is used because of Exit For. If nothing is
            ' selected, wl_StaticID keeps the value left by the last day-view click.
            For Each SelectedActivity In udvDay.CalendarInfo.SelectedAppointments.All 'Getting selected Activity
                OAppointment = DirectCast(SelectedActivity, Appointment)
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next
            With ofrmtimedeatils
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
            ' Disposes the dialog whether ShowDialog returns normally or throws, because closing a
            ' modal form does not dispose it.
            ofrmtimedeatils.Dispose()
        End Try
    End Sub
#End Region
#Region "DayView Details;"
    Private Sub udvDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles udvDay.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Resetting to 0 first means that with no selection the menu item below is disabled.
            wl_StaticID = 0
            Dim SelectedActivity As Object
            For Each SelectedActivity In udvDay.CalendarInfo.SelectedAppointments.All 'Getting selected Activity
                OAppointment = DirectCast(SelectedActivity, Appointment)
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next
            If wl_StaticID = 0 Then
                tsmiViewDetails.Enabled = False
            Else
                tsmiViewDetails.Enabled = True
            End If
            Dim odr_DetailRow As DataRow
            ' Rows.Find searches by the table's primary key, with the appointment's DataKey as the
            ' key value. When no row matches, Find returns Nothing and IndexOf gives -1.
            odr_DetailRow = odt_DayTable.Rows.Find(wl_StaticID)
            Dim wl_index As Long
            wl_index = odt_DayTable.Rows.IndexOf(odr_DetailRow)
            ' A -1 index shows a message only when the table is empty; otherwise wl_TmdID silently
            ' keeps its previous value.
            If wl_index = -1 Then
                If odt_DayTable.Rows.Count = 0 Then
                    MsgBox("Their is no Task!!!", MsgBoxStyle.Information, "TimeTracker")
                Else
                End If
            Else
                wl_TmdID = odt_DayTable.Rows(wl_index)("tmdID")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' This runs even after an error because the Catch block handles the exception.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
End Class
