' Shows the submission state of the employee's timesheet and expense period that covers the
' calendar's active day. It also lists the FTP-attached files and the overtime reason for the
' current timesheet, and shows or hides uebMyTimesheet groups according to feature flags. The
' status procedures read wl_EmpID and the active day of umvmMonth, and write wl_StmID, wl_StatusID
' and wl_SEID. wp_FillFTP and wp_GetOTReason depend on wl_TmID having been set beforehand. The
' event handlers page the month view, open single-instance approval windows as children of the
' main MDI form, and swap arrow button images on hover. Every procedure catches its own exceptions
' and reports them in a message box instead of passing them to the caller.
Partial Public Class frmDailyTimesheet
    Inherits System.Windows.Forms.Form

#Region "Procedures"

    ''' <summary>
    ''' Finds the expense submission that covers the active day and shows its state in lblExpStatus.
    ''' The first query stores the matching seID in wl_SEID. Only when that ID is nonzero does a
    ''' second query, built with the same filters, fetch the status code, which then picks the label
    ''' text.
    ''' </summary>
    Private Sub wp_ExpStsID()
        Dim lo_cst As New ClsConditionBuilder
        Try
            Dim ls_Qr As String
            ' Turns the active day into fixed year-month-day text, which the builder receives as a
            ' date-typed value for both range conditions.
            Dim ls_strdate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")


            ' Only rows with status 4, 6 or 5 are considered, the same three codes that are later
            ' mapped to Submitted, Approved and Rejected.
            ls_Qr = "SELECT seID FROM SubmitExpense  WHERE (seStatus_syscID = " & 4 & " OR seStatus_syscID = " & 6 & " OR seStatus_syscID = " & 5 & ")"
            lo_cst.BaseQuery = ls_Qr
            lo_cst.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
             ClsConditionBuilder.DataType.NumericType, wl_EmpID)
            ' The two date conditions select the period that contains the active day, with both
            ' ends inclusive. For example, a period running from the 1st to the 15th matches any
            ' active day from the 1st through the 15th.
            lo_cst.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
            ClsConditionBuilder.DataType.DateType, ls_strdate)
            lo_cst.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
             ClsConditionBuilder.DataType.DateType, ls_strdate)
            ls_Qr = lo_cst.GetQuery()
            wl_SEID = clsDataStore.Access.GetSingleValue(ls_Qr)

            ' A nonzero ID counts as found. Zero takes the Else branch and hides the label.
            If wl_SEID Then
                lo_cst = New ClsConditionBuilder
                ls_Qr = "SELECT seStatus_syscID FROM SubmitExpense  WHERE (seStatus_syscID = " & 4 & " OR seStatus_syscID = " & 6 & " OR seStatus_syscID = " & 5 & ")"
                lo_cst.BaseQuery = ls_Qr
                lo_cst.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                 ClsConditionBuilder.DataType.NumericType, wl_EmpID)
                lo_cst.Add("seToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                ClsConditionBuilder.DataType.DateType, ls_strdate)
                lo_cst.Add("seFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                 ClsConditionBuilder.DataType.DateType, ls_strdate)
                ls_Qr = lo_cst.GetQuery()
                Dim ll_seStsID As Long
                ll_seStsID = clsDataStore.Access.GetSingleValue(ls_Qr)
                ' Maps the status code to label text. Any other code hides the label, although the
                ' base query already limits rows to these three codes.
                If ll_seStsID = 4 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Submitted"
                ElseIf ll_seStsID = 6 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Approved"
                ElseIf ll_seStsID = 5 Then
                    lblExpStatus.Visible = True
                    lblExpStatus.Text = "Rejected"
                Else
                    lblExpStatus.Visible = False
                End If
            Else
                lblExpStatus.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the BasCommon.FTPEnable flag into the form field wb_FTP_Enable.
    ''' </summary>
    Private Sub wp_IsFTPEnabled()
        Try
            wb_FTP_Enable = BasCommon.FTPEnable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides uebMyTimesheet groups by feature flag: group 1 follows DMSEnable, group 2
    ''' follows LinkEnable and group 3 follows FTPEnable. Group 0 is not touched here. Because
    ''' groups are addressed by index, reordering them would make these flags control different
    ''' sections.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try

            If BasCommon.LinkEnable = True Then
                uebMyTimesheet.Groups(2).Visible = True
            Else
                uebMyTimesheet.Groups(2).Visible = False
            End If
            If BasCommon.FTPEnable = True Then
                uebMyTimesheet.Groups(3).Visible = True
            Else
                uebMyTimesheet.Groups(3).Visible = False
            End If
            If BasCommon.DMSEnable = True Then
                uebMyTimesheet.Groups(1).Visible = True
            Else
                uebMyTimesheet.Groups(1).Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdFTP to the FtpTimesheet rows of the current timesheet, so wl_TmID must be set
    ''' before this runs. The grid receives the ID, timesheet ID, file name and notes columns.
    ''' </summary>
    Private Sub wp_FillFTP()
        Dim ls_Qr As String
        Try
            ls_Qr = "SELECT ftmID,tmID,ftmFileName,ftmNotes  FROM FtpTimesheet WHERE tmID = " & wl_TmID
            grdFTP.DataSource = clsDataStore.Access.FillStatement(ls_Qr)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        Finally
            ls_Qr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Timesheet counterpart of wp_ExpStsID. It stores the matching submission ID in wl_StmID and
    ''' its status code in wl_StatusID. It then shows exactly one of lblStatus, lblStatusApproved or
    ''' lblStatusRejected for codes 4, 6 and 5, or none of them for any other result.
    ''' </summary>
    Private Sub wp_GetStmID()
        Dim lo_cst As New ClsConditionBuilder
        Try
            Dim ls_Qr As String
            Dim ls_strdate As String = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_Qr = "SELECT stmID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & 4 & " OR stmStatus_syscID = " & 6 & " OR stmStatus_syscID = " & 5 & ")"
            lo_cst.BaseQuery = ls_Qr
            lo_cst.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
             ClsConditionBuilder.DataType.NumericType, wl_EmpID)
            ' Uses the same inclusive range test as the expense query: the active day must lie
            ' between stmFromDate and stmToDate.
            lo_cst.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
            ClsConditionBuilder.DataType.DateType, ls_strdate)
            lo_cst.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
             ClsConditionBuilder.DataType.DateType, ls_strdate)
            ls_Qr = lo_cst.GetQuery()
            wl_StmID = clsDataStore.Access.GetSingleValue(ls_Qr)

            ' Only this branch assigns wl_StatusID. When no submission is found, the field keeps
            ' the value from an earlier call, and only the labels are reset.
            If wl_StmID Then
                lo_cst = New ClsConditionBuilder
                ls_Qr = "SELECT stmStatus_syscID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & 4 & " OR stmStatus_syscID = " & 6 & " OR stmStatus_syscID = " & 5 & ")"
                lo_cst.BaseQuery = ls_Qr
                lo_cst.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                 ClsConditionBuilder.DataType.NumericType, wl_EmpID)
                lo_cst.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                ClsConditionBuilder.DataType.DateType, ls_strdate)
                lo_cst.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                 ClsConditionBuilder.DataType.DateType, ls_strdate)
                ls_Qr = lo_cst.GetQuery()
                wl_StatusID = clsDataStore.Access.GetSingleValue(ls_Qr)

                ' Each branch sets all three labels, so a label left visible from a previously
                ' selected day is cleared.
                If wl_StatusID = 4 Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False

                ElseIf wl_StatusID = 6 Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False

                ElseIf wl_StatusID = 5 Then
                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                Else
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                End If
            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the overtime reason text for wl_TmID by joining the reason ID to UsrChild. A DBNull
    ''' result becomes an empty string, which hides lblOvertimeReason. Any non-empty text is shown
    ''' after the "OT Reason : " prefix.
    ''' </summary>
    Private Sub wp_GetOTReason()
        Try
            Dim ls_QR As String = "SELECT usrchild.usrcName FROM OTReasonTimesheet LEFT JOIN UsrChild ON  OTReasonTimesheet.ortReason_usrcID = UsrChild.usrcID WHERE tmID = " & wl_TmID
            Dim ls_Reason As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_QR)), "", clsDataStore.Access.GetSingleValue(ls_QR))
            If ls_Reason <> "" Then
                lblOvertimeReason.Visible = True
                lblOvertimeReason.Text = "OT Reason : " & ls_Reason
            Else
                lblOvertimeReason.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Moves the month view back one month. The cursor is reset after the Try block, and any
    ''' exception is caught, so the cursor returns to an arrow even when the action fails.
    ''' </summary>
    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Forward counterpart of btnPreMonth_Click, with the same cursor handling.
    ''' </summary>
    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the expense approval window as an MDI child of BasCommon.ow_Main and keeps a single
    ''' instance in ObjectForm.objfrmApproveExpense. While that reference is set, a later click only
    ''' focuses the existing window and does not create another one.
    ''' </summary>
    Private Sub ApproveToolStripMenuItem_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles ApproveToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Try

            If IsNothing(ObjectForm.objfrmApproveExpense) Then
                ObjectForm.objfrmApproveExpense = New frmApproveExpense()
                ObjectForm.objfrmApproveExpense.MdiParent = BasCommon.ow_Main
                ' LoadAppExp is assigned before Show, so the value is already in place when the
                ' form's Load event runs.
                ObjectForm.objfrmApproveExpense.LoadAppExp = 8
                ObjectForm.objfrmApproveExpense.Show()
            Else
                ObjectForm.objfrmApproveExpense.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Leave approval counterpart of the expense handler. The single instance is held in
    ''' ObjectForm.objfrmApproveLeave, and LoadAppLeave is set before Show.
    ''' </summary>
    Private Sub ApproveToolStripMenuItem1_Click( _
     ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles ApproveToolStripMenuItem1.Click
        Cursor = Cursors.WaitCursor
        Try

            If IsNothing(ObjectForm.objfrmApproveLeave) Then
                ObjectForm.objfrmApproveLeave = New frmApproveLeave()
                ObjectForm.objfrmApproveLeave.MdiParent = BasCommon.ow_Main
                ObjectForm.objfrmApproveLeave.LoadAppLeave = 7
                ObjectForm.objfrmApproveLeave.Show()
            Else
                ObjectForm.objfrmApproveLeave.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each of the four arrow buttons has a hover and leave handler pair. Hovering shows the orange
    ''' image and leaving restores the green one, using the left or right image to match the
    ''' button's direction.
    ''' </summary>
    Private Sub btnPrev_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Try
            btnPrev.BackgroundImage = My.Resources.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Try
            btnPrev.BackgroundImage = My.Resources.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        Try
            btnNext.BackgroundImage = My.Resources.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Try
            btnNext.BackgroundImage = My.Resources.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseHover
        Try
            btnPreMonth.BackgroundImage = My.Resources.Resources.orange_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnPreMonth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreMonth.MouseLeave
        Try
            btnPreMonth.BackgroundImage = My.Resources.Resources.green_left
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseHover
        Try
            btnNxtMnth.BackgroundImage = My.Resources.Resources.orange_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnNxtMnth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtMnth.MouseLeave
        Try
            btnNxtMnth.BackgroundImage = My.Resources.Resources.green_right
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Enumneration"
    ''' <summary>
    ''' Values start at 1, so a zero-initialized eLoadType variable matches neither member.
    ''' </summary>
    Friend Enum eLoadType
        FromTimeSheet = 1
        FromAppTms = 2
    End Enum
#End Region

End Class
